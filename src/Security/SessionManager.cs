/*
 * Keeps the signed-in user in ASP.NET session state under the key "user", so it only works while
 * HttpContext.Current holds a session.
 */
using System.Web;

namespace MyShop.Security
{

    public class SessionManager
    {
        public static User User
        {
            get
            {
                User u = null;
                if (HttpContext.Current.Session["user"] != null)
                {
                    // The as cast yields null when the stored value is not a User, so callers then
                    // see no user.
                    u = HttpContext.Current.Session["user"] as User;
                }

                return u;
            }
            set
            {
                HttpContext.Current.Session["user"] = value;
            }
        }

        public static bool isValidUser
        {
            get
            {
                if (User != null)
                {
                    return true;
                }
                else
                {
                    return false;
                }
            }
        }

        public static void ClearSession()
        {
            // RemoveAll empties the values at once, while Abandon only ends the session once the
            // current request finishes.
            HttpContext.Current.Session.RemoveAll();
            HttpContext.Current.Session.Abandon();

        }
    }
}
