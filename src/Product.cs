/*
 * Product entity with its category link and the cart, wishlist, order detail and recently-bought
 * rows that reference it. The constructor fills each collection with an empty HashSet, so new
 * instances never expose null collections.
 */
namespace MyShop
{
    using System;
    using System.Collections.Generic;
    using System.Collections;
    
    public class Product
    {
        public Product()
        {
            this.Carts = new HashSet<Cart>();
            this.OrderDetails = new HashSet<OrderDetail>();
            this.Wishlists = new HashSet<Wishlist>();
            this.RecentlyBuyeds = new HashSet<RecentlyBuyed>();
        }
    
        public int productID { get; set; }
        public string name { get; set; }
        public string description { get; set; }
        public string PictureName { get; set; }
        public Nullable<int> categoryID { get; set; }
        public double price { get; set; }
        /// <summary>
        /// Acts as the soft-delete flag: Delete sets it false, and active-only listings keep rows
        /// where it is true.
        /// </summary>
        public Nullable<bool> isActive { get; set; }
    
        public virtual ICollection<Cart> Carts { get; set; }
        public virtual Category Category { get; set; }
        public virtual ICollection<OrderDetail> OrderDetails { get; set; }
        public virtual ICollection<Wishlist> Wishlists { get; set; }
        public virtual ICollection<RecentlyBuyed> RecentlyBuyeds { get; set; }
    }
}
