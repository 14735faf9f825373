/*
 * Handles product browsing and administration through one database context per controller,
 * disposed along with it. Search and Category query products for display. Add, Update and Delete
 * require a session user, write their change, store the outcome in TempData as "true" or "false"
 * under a per-action key, and redirect to ManageProducts. ManageProducts lists only active
 * products. Uploaded images must pass an extension whitelist and are saved under ~/Images with a
 * GUID name, and only that file name is stored on the product. Delete clears isActive rather than
 * removing the row.
 */
using MyShop.Models;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.Mvc;

namespace MyShop.Controllers
{
    public class ProductController : Controller
    {
        MyShopEntities db = new MyShopEntities();
        /// <summary>
        /// Extensions are compared after lowercasing, so ".PNG" is accepted.
        /// </summary>
        static readonly string[] imageExtensions = { ".jpg", ".jpeg", ".png", ".gif", ".bmp" };

        protected override void Dispose(bool disposing)
        {
            if (disposing) db.Dispose();
            base.Dispose(disposing);
        }

        [HttpPost]
        public ActionResult Search(string pname)
        {
            // Contains is a substring match, so "pen" finds both "Pencil" and "Open box".
            var p = db.Products.Where(e => e.name.Contains(pname)).ToList();
            return View(p);
        }

        public ActionResult Category(string name)
        {
            try
            {
                // The requested name goes to the view whether or not a category matches it.
                ViewData["c_name"] = name;
                // An unknown name leaves c null, so reading c.ID throws and the catch renders the
                // view with a null model instead of a list.
                Category c = db.Categories.Where(x => x.name == name).FirstOrDefault();
                int cid = c.ID;
                var p = db.Products.Where(x=>x.categoryID==cid).ToList();

                return View(p);
            }
            catch(Exception e)
            {
                List<Product> p = null;
                return View(p);
            }

            
        }

        public ActionResult ManageProducts()
        {
            var categories = db.Categories.ToList();
            // Only active products are listed here, so products removed by Delete drop out of this
            // page.
            var products = db.Products.Where(x=>x.isActive==true).ToList();
            return View(new ManageProductsModel { categories= categories, products = products });
        }

        public ActionResult AddProduct()
        {
            return View();
        }

        [HttpPost]
        public ActionResult Add(string name,string desc,int cat,double price)
        {
            // Without a session user the request goes to login before any file is written or any
            // row is saved.
            if (Security.SessionManager.User == null)
            {
                return RedirectToAction("Login", "User");
            }
            try
            {
                
                //save Image
                string picture="";
                // A missing file field or an empty file name leaves picture at its initial value,
                // and the product is still created.
                if (Request.Files["newImg"] != null)
                {
                    var file = Request.Files["newImg"];

                    if (file.FileName != "")
                    {
                        string path = System.IO.Path.GetExtension(file.FileName);
                        // The extension is checked before saving, so a rejected file never reaches
                        // disk and no product is created.
                        if (!imageExtensions.Contains(path.ToLowerInvariant()))
                        {
                            TempData["AddProduct"] = "false";
                            return RedirectToAction("ManageProducts");
                        }
                        // The GUID keeps stored names unique, and the extension keeps its original
                        // case, so "a.JPG" is saved as a GUID followed by ".JPG".
                        string filename = Guid.NewGuid().ToString() + path;
                        var imgURL = System.IO.Path.Combine(Server.MapPath("~/Images"), filename);
                        file.SaveAs(imgURL);
                        // Only the file name is stored; the Images folder is not part of the
                        // value.
                        picture = filename;
                    }
                }


                Product p = new Product();
                p.name = name;
                p.description = desc;
                p.PictureName = picture;
                p.categoryID = cat;
                p.price = price;
                p.isActive = true;

                db.Products.Add(p);
                db.SaveChanges();

                // This is set only after SaveChanges succeeds; an exception from the upload or the
                // save lands in the catch and reports "false".
                TempData["AddProduct"] = "true";
            }
            catch (Exception e)
            {
                TempData["AddProduct"] = "false";
            }

            return RedirectToAction("ManageProducts");

            
        }

        [HttpGet]
        public ActionResult EditProduct(int id)
        {
            Product p = db.Products.Where(x => x.productID == id).FirstOrDefault();
            return View(p);
        }

        [HttpPost]
        public ActionResult Update(int id,string name,string desc,string img,int cat,double price)
        {
            if (Security.SessionManager.User == null)
            {
                return RedirectToAction("Login", "User");
            }
            // pic starts as the posted current picture name and is replaced only when a valid new
            // file is uploaded.
            string pic = img;
            string filename = "";
                // Unlike Add, the upload runs before the try, so an exception while saving the
                // file is not turned into a "false" flag.
                if (Request.Files["newImg"] != null)
                {
                    var file = Request.Files["newImg"];
                    if (file.FileName != "")
                    {
                        string path = System.IO.Path.GetExtension(file.FileName);
                        if (!imageExtensions.Contains(path.ToLowerInvariant()))
                        {
                            TempData["UpdateProduct"] = "false";
                            return RedirectToAction("ManageProducts");
                        }
                        filename = Guid.NewGuid().ToString() + path;
                        pic = filename;
                        var imgURL = System.IO.Path.Combine(Server.MapPath("~/Images"), filename);
                        file.SaveAs(imgURL);
                    }
                }
                else
                {
                    pic = img;
                }
            try
            {
                // The matches are materialized so that each entity can be edited. An id with no
                // product changes nothing and still reports "true".
                db.Products.Where(e => e.productID == id)
                    .ToList()
                    .ForEach(x =>
                    {
                        x.name = name;
                        x.description = desc;
                        x.PictureName = pic;
                        x.categoryID = cat;
                        x.price = price;
                        // Updating also reactivates the product, because isActive is forced to
                        // true.
                        x.isActive = true;
                        db.SaveChanges();
                    });

                TempData["UpdateProduct"] = "true";
            }
            catch (Exception e)
            {
                TempData["UpdateProduct"] = "false";

            }
            return RedirectToAction("ManageProducts");

        }

        [HttpGet]
        public ActionResult Delete(int pid)
        {
            // Delete answers a GET, so the session user is checked here before any data is
            // touched.
            if (Security.SessionManager.User == null)
            {
                return RedirectToAction("Login", "User");
            }
            
            try
            {
                db.Products.Where(x => x.productID == pid)
                   .ToList()
                   .ForEach(x =>
                   {
                       // The row stays in the table and only drops out of listings that filter on
                       // isActive, such as ManageProducts and the home page.
                       x.isActive = false;
                       db.SaveChanges();
                   });

                TempData["DeleteProduct"] = "true";
            }
            catch (Exception e)
            {
                TempData["DeleteProduct"] = "false";

            }

            return RedirectToAction("ManageProducts");

           
        }


    }
}
