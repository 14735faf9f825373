/*
 * Record of a purchased product, referenced by a required product ID.
 */
namespace MyShop
{
    public class RecentlyBuyed
    {
        public int id { get; set; }
        public int product_id { get; set; }
    
        public virtual Product Product { get; set; }
    }
}
