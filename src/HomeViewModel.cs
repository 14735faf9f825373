/*
 * View model for the home page, which only sets its title.
 */
using Xamarin.Forms;

namespace MyShop
{
    public class HomeViewModel : BaseViewModel
    {
        public HomeViewModel(Page page) : base(page)
         {
            Title = "Northwind Voyages";
        }

    }
}
