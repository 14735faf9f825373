/*
 * Sets up the home screen from its XAML layout, binds it to a HomeViewModel that receives the page
 * itself, and hides the navigation bar. It styles five buttons alike, then wires each button to
 * push a newly built page onto the navigation stack.
 */
using MyShop.ViewModels;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace MyShop.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class HomePage : ContentPage
    {
        public HomePage()
        {
            // Must run first: the named button fields are only set once the XAML loads, so the
            // styling and handlers below depend on it.
            InitializeComponent();
            this.BindingContext = new HomeViewModel(this);
            this.ButtonFindStore.Clicked += async (sender, e) =>
            {
                // PushAsync only works when this page is hosted in a NavigationPage, and each tap
                // builds a fresh page, so repeated taps stack copies.
                await this.Navigation.PushAsync(new StoreSearchPage());
            };

            this.Title = "Home";
            NavigationPage.SetHasNavigationBar(this, false);
            // Color components run 0 to 1, so this is black at 60% opacity, letting the background
            // show through.
            this.ButtonFindStore.BackgroundColor = new Color(0, 0, 0, .6);
            this.ButtonContacts.BackgroundColor = new Color(0, 0, 0, .6);
            this.ButtonBTM.BackgroundColor = new Color(0, 0, 0, .6);
            this.ButtonItinerary.BackgroundColor = new Color(0, 0, 0, .6);
            this.ButtonShopOnline.BackgroundColor = new Color(0, 0, 0, .6);

            this.ButtonFindStore.Font = Font.SystemFontOfSize(NamedSize.Medium);
            this.ButtonContacts.Font = Font.SystemFontOfSize(NamedSize.Medium);
            this.ButtonBTM.Font = Font.SystemFontOfSize(NamedSize.Medium);
            this.ButtonItinerary.Font = Font.SystemFontOfSize(NamedSize.Medium);
            this.ButtonShopOnline.Font = Font.SystemFontOfSize(NamedSize.Medium);

            this.ButtonItinerary.Clicked += async (sender, e) =>
            {
                await this.Navigation.PushAsync(new ItinerarySelectorPage());
            };
            this.ButtonShopOnline.Clicked += async (sender, e) =>
            {
                await this.Navigation.PushAsync(new ShopOnlinePage());
            };
            this.ButtonBTM.Clicked += async (sender, e) =>
            {
                await this.Navigation.PushAsync(new BusinessTravelPage());
            };
            this.ButtonContacts.Clicked += async (sender, e) =>
            {
                await this.Navigation.PushAsync(new EmergencyContactPage());
            };
        }
    }
}
