/*
 * View model for product management, carrying the category and product lists to one view.
 */
using System.Collections.Generic;
using System.Web;

namespace MyShop.Models
{
    public class ManageProductsModel
    {
        public List<Product> products { get; set; }
        public List<Category> categories { get; set; }

    }
}
