/*
 * Static lookups for counters and category data, each creating its own database context per call.
 * The cart and wishlist counters and the cart total read the signed-in user from SessionManager
 * and return 0 when there is none. A count is the number of rows stored for the user, not a summed
 * quantity.
 */
using MyShop.Security;
using System.Collections.Generic;
using System.Linq;

namespace MyShop
{
    public static class Helper
    {
        public static int Get_total_items_in_cart()
        {
            if (SessionManager.User != null)
            {
                MyShopEntities db = new MyShopEntities();
                int uid = SessionManager.User.UserID;
                List<MyShop.Cart> c_list = db.Carts
                                     .Where(x => x.user_id == uid)
                                     .ToList();
                return c_list.Count;
            }
            return 0;
        }

        public static int Get_total_items_in_wishlist()
        {
            if (SessionManager.User != null)
            {
                MyShopEntities db = new MyShopEntities();
                int uid = SessionManager.User.UserID;
                List<MyShop.Wishlist> w_list = db.Wishlists
                                     .Where(x => x.user_id == uid)
                                     .ToList();
                return w_list.Count;
            }

            return 0;
        }

        public static double get_total_price_of_cart_items()
        {
            if (SessionManager.User != null)
            {
                MyShopEntities db = new MyShopEntities();
                int uid = SessionManager.User.UserID;
                List<MyShop.Cart> c_list = db.Carts
                                     .Where(x => x.user_id == uid)
                                     .ToList();

                // Every product is loaded into memory and the join runs there. Each cart row adds
                // its product's price once, so two rows for a 5.0 product and one row for a 2.5
                // product give 12.5.
                List<Product> products_list = new MyShopEntities().Products.ToList();
                // Cart rows whose product_id is null or matches no product contribute nothing to
                // the total.
                List<Product> p_list = c_list.SelectMany(e => products_list, (e, p) => new { e, p })
                                            .Where(e => e.e.product_id == e.p.productID)
                                            .Select(e => e.p)
                                            .ToList();
                double total_price = 0;
                foreach (Product p in p_list)
                {
                    total_price += p.price;

                }

                return total_price;
            }

            return 0;
        }

        public static string GetCategoryName(int id)
        {
            MyShopEntities db = new MyShopEntities();

            // The id must belong to an existing category for its name to be returned.
            Category category = db.Categories.Where(x => x.ID == id).FirstOrDefault();


            return category.name;
        }

        public static List<Category> GetAllCategories()
        {
            MyShopEntities db = new MyShopEntities();
            // A fresh list is queried on every call, with nothing cached between calls.
            return db.Categories.ToList();
        }

    }
}
