/*
 * Entity linking a user to a product through nullable IDs, with navigation properties to both.
 */
namespace MyShop
{
    using System;
    using Security;
    
    public class Cart
    {
        public int cid { get; set; }
        public Nullable<int> user_id { get; set; }
        public Nullable<int> product_id { get; set; }
    
        public virtual Product Product { get; set; }
        public virtual User User { get; set; }
    }
}
