/*
 * Builds the business travel menu: six buttons get a half-transparent black background and system
 * fonts, one label changes for a brand, and four buttons push detail pages onto the navigation
 * stack. ButtonExtranet and ButtonWhyMaritime get no Clicked handler here.
 */
using Xamarin.Forms;
using Xamarin.Forms.Xaml;
using MyShop.Views;

namespace MyShop
{
    public partial class BusinessTravelPage : ContentPage
    {
        BusinessTravelViewModel viewModel;
        
        public BusinessTravelPage()
        {
            InitializeComponent();
            BindingContext = viewModel = new BusinessTravelViewModel(this);

            // Color takes red, green, blue and alpha from 0 to 1, so alpha .5 gives black at half
            // opacity over whatever lies behind the button.
            ButtonCallTeam.BackgroundColor = new Color(0, 0, 0, .5);
            ButtonCallConcur.BackgroundColor = new Color(0, 0, 0, .5);
            ButtonProfile.BackgroundColor = new Color(0, 0, 0, .5);
            ButtonExtranet.BackgroundColor = new Color(0, 0, 0, .5);
            ButtonWhyMaritime.BackgroundColor = new Color(0, 0, 0, .5);
            ButtonTripInformation.BackgroundColor = new Color(0, 0, 0, .5);
            ButtonCallTeam.Font = Font.SystemFontOfSize(NamedSize.Medium);
            ButtonCallConcur.Font = Font.SystemFontOfSize(NamedSize.Medium);
            // The extranet button alone uses the Small named size, while the other five use
            // Medium.
            ButtonExtranet.Font = Font.SystemFontOfSize(NamedSize.Small);
            ButtonProfile.Font = Font.SystemFontOfSize(NamedSize.Medium);
            ButtonWhyMaritime.Font = Font.SystemFontOfSize(NamedSize.Medium);
            ButtonTripInformation.Font = Font.SystemFontOfSize(NamedSize.Medium);

            // The label is replaced only when Settings.Brand equals LeGrows, and other brands keep
            // the button's existing text.
            if(Settings.Brand == Settings.brandname.LeGrows)
            {
                ButtonWhyMaritime.Text = "Why JaldeBex's?";
            }


            // Each click builds a new page, so repeated taps push separate instances.
            ButtonCallTeam.Clicked +=  async delegate 
            {
                 await Navigation.PushAsync(new BusinessTravelTeamPage());
            };

            ButtonCallConcur.Clicked +=  async delegate 
            {
                await Navigation.PushAsync(new ConcurContactPage());
            };

            ButtonProfile.Clicked +=  async delegate 
            {
                await Navigation.PushAsync(new ProfileContactPage());
            };

            ButtonTripInformation.Clicked +=  async delegate 
            {
                await Navigation.PushAsync(new TripInformationPage());
            };

        }

    }

}
