/*
 * Trip information page whose two buttons open general and cannabis travel-advice web pages
 * through the device's URI handler.
 */
using System;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace MyShop.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class TripInformationPage : ContentPage
    {
        public TripInformationPage()
        {
            InitializeComponent();
            // Handlers are attached after InitializeComponent, which creates the named buttons.
            ButtonGovt.Clicked += (sender, e) =>
            {
                Device.OpenUri(new Uri("https://travel.gc.ca/travelling"));
            };
            ButtonCannibis.Clicked += (sender, e) =>
            {
                Device.OpenUri(new Uri("https://travel.gc.ca/travelling/cannabis-and-international-travel"));
            };
        }
    }
}
