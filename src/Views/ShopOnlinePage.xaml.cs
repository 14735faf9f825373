/*
 * Shows a web view pointed at one of two shop sites chosen by the brand setting, displays a
 * spinner while pages load, and lets back and forward buttons step through the web view's own
 * history.
 */
using System;
using Xamarin.Forms;

namespace MyShop.Views
{
    public partial class ShopOnlinePage : ContentPage
    {
        public ShopOnlinePage()
        {
            InitializeComponent();
            // Set the screen title
            Title = "Shop Online";
            // Only DraviTia gets the first shop. Every other brand value falls through to the
            // second.
            if (Settings.Brand == Settings.brandname.DraviTia)
                Browser.Source = "https://www.shop-first.example/shop-online";
            else
                Browser.Source = "https://www.shop-second.example/shop-online";
            Browser.Navigating += (sender, e) =>
            {
                // A load of about:blank is skipped so a blank page does not show the spinner.
                if (e.Url.ToString() != "about:blank")
                {
                    LoadingInd.IsVisible = true;
                    LoadingInd.IsRunning = true;
                }
            };
            // Clears the spinner and busy flag after each finished navigation.
            Browser.Navigated += (sender, e) =>
            {
                LoadingInd.IsVisible = false;
                LoadingInd.IsRunning = false;
                IsBusy = false;
            };
            BackButton.Clicked += async (object sender, EventArgs e) =>
            {
                // With no history the tap does nothing.
                if (Browser.CanGoBack)
                {
                    Browser.GoBack();
                }
            };
            ForwardButton.Clicked += async (object sender, EventArgs e) =>
            {
                if (Browser.CanGoForward)
                {
                    Browser.GoForward();
                }
            };
        }
    }
}
