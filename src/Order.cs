/*
 * Order header entity tied to an optional user and date. Its constructor gives new orders an
 * empty, non-null detail set.
 */
namespace MyShop
{
    using System;
    using System.Collections.Generic;
    using System.Collections;
    
    public class Order
    {
        public Order()
        {
            this.OrderDetails = new HashSet<OrderDetail>();
        }
    
        public int OrderID { get; set; }
        public Nullable<int> UserID { get; set; }
        public Nullable<System.DateTime> OrderDate { get; set; }
    
        public virtual ICollection<OrderDetail> OrderDetails { get; set; }
        public virtual User User { get; set; }
    }
}
