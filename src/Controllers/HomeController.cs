/*
 * Renders the home page with the active products named in the recently-bought records, read
 * through the controller's own database context.
 */
using MyShop.Models;
using System;
using System.Linq;
using System.Web;
using System.Web.Mvc;

namespace MyShop.Controllers
{
    public class HomeController : Controller
    {
        MyShopEntities db = new MyShopEntities();

        public ActionResult Index()
        {
            HomeModel hm = new HomeModel();
            // Each record is paired with its matching active product, so a product recorded twice
            // appears twice in the list.
            var p = db.RecentlyBuyeds
                .SelectMany(r => db.Products, (r, p) => new { r, p })
                .Where(h => h.r.product_id == h.p.productID && h.p.isActive==true)
                .Select(h => h.p)
                .ToList();
            hm.products = p;

            return View(hm);
        }
    }
}
