/*
 * Wraps one asynchronous SQLite connection for ItineraryItem rows. The constructor opens the file
 * and creates the table, and the other methods read, save and delete through that connection.
 */
using System.Collections.Generic;
using System.Threading.Tasks;
using SQLite;

namespace MyShop.Model
{
    public class ItineraryDatabase
    {
        readonly SQLiteAsyncConnection database;

        public ItineraryDatabase(string dbPath)
        {
            database = new SQLiteAsyncConnection(dbPath);
            // Blocks until the table exists, so every query made after construction finds it.
            database.CreateTableAsync<ItineraryItem>().Wait();
        }

        public Task<List<ItineraryItem>> GetItemsAsync()
        {
            return database.Table<ItineraryItem>().OrderByDescending(item => item.ID).ToListAsync();
        }


        public Task<List<ItineraryItem>> GetItemsNotDoneAsync()
        {
            return database.QueryAsync<ItineraryItem>("SELECT * FROM [ItineraryItem]");
        }

        public Task<ItineraryItem> GetItemAsync(int id)
        {
            return database.Table<ItineraryItem>()
                            .Where(i => i.ID == id)
                            .FirstOrDefaultAsync();
        }

        public Task<int> SaveItemAsync(ItineraryItem item)
        {
            // An ID of 0 marks an unsaved row, which is inserted so that AutoIncrement assigns its
            // key; any other ID is updated in place.
            if (item.ID != 0)
            {
                return database.UpdateAsync(item);
            }
            else
            {
                return database.InsertAsync(item);
            }
        }

        public Task<int> DeleteItemAsync(ItineraryItem item)
        {
            return database.DeleteAsync(item);
        }

    }


}
