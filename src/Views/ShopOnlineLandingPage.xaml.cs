/*
 * Wires three image buttons on a landing screen so that tapping any of them pushes a new
 * ShopOnlinePage onto the navigation stack.
 */
using System;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace MyShop.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class ShopOnlineLandingPage : ContentPage
    {

        public ShopOnlineLandingPage()
        {
            // This must run before the handlers are attached, because the button fields it sets up
            // are null until then.
            InitializeComponent();
            ImagePackages.Clicked += async (object sender, EventArgs e) =>
            {
                await Navigation.PushAsync(new ShopOnlinePage());
            };
            ImageExpedia.Clicked += async (object sender, EventArgs e) =>
            {
                await Navigation.PushAsync(new ShopOnlinePage());
            };
            ImageAirCanada.Clicked += async (object sender, EventArgs e) =>
            {
                await Navigation.PushAsync(new ShopOnlinePage());
            };
        }
    }
}
