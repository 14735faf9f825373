/*
 * Wishlist entry tying a user to a product through nullable IDs and navigation properties.
 */
namespace MyShop
{
    using System;
    
    public class Wishlist
    {
        public int wid { get; set; }
        public Nullable<int> user_id { get; set; }
        public Nullable<int> product_id { get; set; }
    
        public virtual Product Product { get; set; }
        public virtual User User { get; set; }
    }
}
