-- The shop's database, data.mdb: its tables and first users. The build writes data.mdb beside
-- App.exe from this file where there is none; an existing one is kept.
CREATE TABLE users (id_users INTEGER PRIMARY KEY AUTOINCREMENT, user_name VARCHAR(255), is_admin BOOLEAN, last_date DATETIME);
CREATE TABLE products (id_products INTEGER PRIMARY KEY AUTOINCREMENT, id_categories INTEGER, article VARCHAR(255), product_name VARCHAR(255), price DOUBLE, [count] INTEGER, date_created DATETIME, date_update DATETIME, id_users INTEGER, comments TEXT);
CREATE TABLE bookings (id_bookings INTEGER PRIMARY KEY AUTOINCREMENT, id_users INTEGER, comments TEXT, date_created DATETIME);
CREATE TABLE bookings_items (id_bookings_items INTEGER PRIMARY KEY AUTOINCREMENT, id_bookings INTEGER, id_products INTEGER, [count] INTEGER, price DOUBLE);
CREATE TABLE reports (id_reports INTEGER PRIMARY KEY AUTOINCREMENT, id_products INTEGER, id_users INTEGER, [type] INTEGER, [count] INTEGER, comments TEXT, date_created DATETIME);
INSERT INTO users (user_name, is_admin) VALUES ('Кассир', 0), ('Администратор', 1);
