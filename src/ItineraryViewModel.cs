/*
 * Itinerary view model that only passes the page to BaseViewModel.
 */
using Plugin.Messaging;
using Plugin.Settings;
using Xamarin.Forms;

namespace MyShop
{
    public class ItineraryViewModel : BaseViewModel
    {
        public ItineraryViewModel(Page page) : base(page) { }

    }
}
