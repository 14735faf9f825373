/*
 * Handles account actions for a shop: login and logout, registration, the account page, cart and
 * wishlist edits, and an admin gate. Each request uses the entity context created with the
 * controller instance. The logged-in user is whatever object sits in SessionManager.User: Validate
 * sets it, Logout clears it, and the other actions read its UserID to scope their queries. Cart
 * and wishlist actions report success or failure through TempData flags and redirect to the Cart
 * or Wishlist listing, which reads those flags after the redirect.
 */
using MyShop.Security;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.Mvc;


namespace MyShop.Controllers
{
    public class UserController : Controller
    {
        /// <summary>
        /// One context per controller instance, so every action in a request shares it and Dispose
        /// releases it.
        /// </summary>
        MyShopEntities db = new MyShopEntities();

        /// <summary>
        /// The context is disposed only on an explicit dispose, not from a finalizer, and the base
        /// cleanup still runs afterwards.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing) db.Dispose();
            base.Dispose(disposing);
        }

        // GET: User/Login
        public ActionResult Login()
        {
           
            return View();
        }

        /// <summary>
        /// ActionName maps this method to POST Login, so the form posts to the same URL that GET
        /// Login renders.
        /// </summary>
        [HttpPost]
        [ActionName("Login")]
        public ActionResult Validate(string login, string password)
        {
            // Both fields must match exactly; FirstOrDefault yields null when no row matches,
            // which selects the failure branch.
            var res = db.Users.Where(x => x.login == login && x.password== password).FirstOrDefault();
            if (res != null)
            {
                // create session
                SessionManager.User = res;
                ViewBag.LoginStatus = "true";
                ViewBag.LoginMSG = "Login Successfull";

                // redirect to Home
                return Redirect("~/Home/Index");
            }
            else
            {
                // On failure the Login view is rendered again, and ViewBag.Login sends the typed
                // login name back so the form can refill it.
                ViewBag.LoginStatus = "false";
                ViewBag.LoginMSG = "Invalid Username OR Password";

            }
            // otherwise no redirection & view remain same.
            ViewBag.Login = login;
            return View();

        }
        public ActionResult Register()
            {

           
            return View();
        }
        /// <summary>
        /// Builds a new User row from the form fields; TempData["register"] tells the Register view
        /// whether the save worked.
        /// </summary>
        [HttpPost]
        public ActionResult Register(string uname, string email, string contact, string address, DateTime dob, string pass)
        {
            try
            {
                User obj = new User();
                obj.userName = uname;
                obj.email = email;
                obj.contact = contact;
                obj.address = address;
                // .Date drops the time part, so 1990-05-04 13:20 is stored as 1990-05-04 00:00.
                obj.DOB = dob.Date;
                obj.password = pass;
                obj.PictureName = null;
                // The login name is the user name, so Validate later matches the uname given here.
                obj.login = uname;
                obj.password = pass;
                // New accounts start active and never as admins; AdminPanel checks this admin
                // flag.
                obj.isActive = true;
                obj.isAdmin = false;
                db.Users.Add(obj);
                db.SaveChanges();
                TempData["register"] = "true";

            }
            catch (Exception ex)
            {
                // Any exception from building or saving the row, for example a failed SaveChanges,
                // ends up here, and the same view is returned.
                TempData["register"] = "false";

            }

            return View();
        }
        public ActionResult Logout()
        {
            SessionManager.User = null;
        
            return Redirect("~/Home/Index");
            
        }
        /// <summary>
        /// Reloads the user by id instead of passing the session object, so the view shows the
        /// current database row; without a session the model is null and the view must handle that.
        /// </summary>
        public ActionResult Account()
        {
            if (SessionManager.User != null)
            {
                int id = SessionManager.User.UserID;
                var user = db.Users.Where(x => x.UserID == id).FirstOrDefault();
                    
                return View(user);
            }

            User obj = null;
            return View(obj);
        }
        public ActionResult Wishlist()
        {
            if (SessionManager.User != null)
            {
                int id = SessionManager.User.UserID;
                // Joins wishlist rows to products, so each matching row yields one product; two
                // wishlist rows for product 7 list product 7 twice.
                var prod = (from e in db.Wishlists
                            from p in db.Products
                            where e.user_id == id && e.product_id == p.productID
                            select p
                            ).ToList<Product>();

                return View(prod);
            }
            // Without a session the view gets no model.
            return View();

        }
        public ActionResult Cart()
        {

            if (SessionManager.User != null)
            {
                int id = SessionManager.User.UserID;
                var prod = (from e in db.Carts
                            from p in db.Products
                            where e.user_id == id && e.product_id == p.productID
                            select p
                             ).ToList<Product>();

                return View(prod);
            }
            return View();

        }
        /// <summary>
        /// Every call inserts a new cart row with no duplicate check, so adding the same product
        /// twice gives two rows and Cart lists it twice.
        /// </summary>
        [HttpGet]
        public ActionResult AddToCart(int pid)
        {
            try
            {
                if (SessionManager.User != null)
                {
                    int id = SessionManager.User.UserID;
                    Cart cart = new Cart();
                    cart.user_id = id;
                    cart.product_id = pid;
                    db.Carts.Add(cart);
                    db.SaveChanges();
                    // Counted after SaveChanges, so the total includes the row just added.
                    int total_items_in_cart = db.Carts.Where(x => x.user_id == id).Count();
                    ViewData["total_cart_items"] = total_items_in_cart;

                    TempData["add_product"] = "true";
                    return RedirectToAction("Cart");

                }
                // A visitor with no session gets the Cart view directly, with no model and no
                // flag.
                return View("Cart");
            }
            catch (Exception ex)
            {
                TempData["add_product"] = "false";
                return RedirectToAction("Cart");
            }
           
        }
        /// <summary>
        /// Removes only the first row matching user and product, so with duplicate rows each call
        /// takes away one.
        /// </summary>
        [HttpGet]
        public ActionResult RemoveFromCart(int pid)
        {
            try
            {
                if (SessionManager.User != null)
                {
                    // get user id from session variable
                    int id = SessionManager.User.UserID;
                    // get cart item of user
                    var wishlist = db.Carts.Where(e => e.user_id == id && e.product_id == pid).FirstOrDefault();
                    // remove cart product
                    db.Carts.Remove(wishlist);
                    //  Save
                    db.SaveChanges();
                    TempData["remove_cart_product"] = "true";
                    return RedirectToAction("Cart");

                }
                return View("Cart");


            }
            catch (Exception ex)
            {
                TempData["remove_cart_product"] = "false";
                return RedirectToAction("Cart");
            }

        }
        /// <summary>
        /// It has no verb attribute, so it answers any HTTP method; like AddToCart, each call
        /// inserts a new row.
        /// </summary>
        public ActionResult AddToWishlist(int pid)
        {
            try
            {
                if (SessionManager.User != null)
                {
                    int id = SessionManager.User.UserID;
                    Wishlist wish = new Wishlist();
                    wish.user_id = id;
                    wish.product_id = pid;
                    db.Wishlists.Add(wish);
                    db.SaveChanges();
                    TempData["add_product_to_wishlist"] = "true";
                    return RedirectToAction("Wishlist");

                }
                return View("Wishlist");
            }
            catch (Exception ex)
            {
                TempData["add_product_to_wishlist"] = "false";
                return RedirectToAction("Wishlist");
            }

        }
        /// <summary>
        /// Works like AddToCart but returns to Wishlist; the wishlist row stays in place, so the
        /// product appears in both lists.
        /// </summary>
        [HttpGet]
        public ActionResult AddToCartFromWishlist(int pid)
        {
            try
            {
                if (SessionManager.User != null)
                {
                    // get user id from session variable
                    int id = SessionManager.User.UserID;
                    // insert into cart
                    Cart cart = new Cart();
                    cart.user_id = id;
                    cart.product_id = pid;
                    db.Carts.Add(cart);
                    db.SaveChanges();
                    // count number of items in cart
                    int total_items_in_cart = db.Carts.Where(x => x.user_id == id).Count();
                    ViewData["total_cart_items"] = total_items_in_cart;

                    // alert message
                    TempData["add_product_to_cart_from_wishlist"] = "true";
                    return RedirectToAction("Wishlist");

                }
                // A visitor with no session gets the Cart view even though this action starts from
                // the wishlist.
                return View("Cart");


            }
            catch (Exception ex)
            {
                TempData["add_product_to_cart_from_wishlist"] = "false";

                return RedirectToAction("Wishlist");

            }
        }
        /// <summary>
        /// Mirrors RemoveFromCart for wishlist rows: the first match is deleted, and any exception
        /// sets the flag to false.
        /// </summary>
        [HttpGet]
        public ActionResult RemoveFromWishlist(int pid)
        {
            try
            {
                if (SessionManager.User != null)
                {
                    // get user id from session variable
                    int id = SessionManager.User.UserID;
                    // get wishlist item of user
                    var wishlist = db.Wishlists.Where(e => e.user_id == id && e.product_id == pid).FirstOrDefault();
                    // remove wishlist product
                    db.Wishlists.Remove(wishlist);
                    //  Save
                    db.SaveChanges();
                    TempData["remove_wishlist_product"] = "true";
                    return RedirectToAction("Wishlist");

                }
                // With no session the Cart view is rendered, not Wishlist.
                return View("Cart");
                

            }
            catch (Exception ex)
            {
                TempData["remove_wishlist_product"] = "false";
                return RedirectToAction("Wishlist");
            }
           
            }
        /// <summary>
        /// Only a session user whose isAdmin equals true gets the view; a visitor with no session
        /// and any other user are sent to Login.
        /// </summary>
        public ActionResult AdminPanel()
        {
            if (SessionManager.User == null || SessionManager.User.isAdmin != true)
            {
                return RedirectToAction("Login");
            }
            return View();
        }
    }
}
