/*
 * Holds store search input. The first and last names are plain properties, and Province notifies
 * bindings through SetProperty. A command opens a mail link.
 */
using System;
using MyShop.Helpers;
using Xamarin.Forms;

namespace MyShop
{
    public class StoreSearchViewModel : BaseViewModel
    {
        Command emailCommand;
        public string FirstName { get; set; }
        public string LastName { get; set; }
        /// <summary>
        /// Starts empty rather than null, so a binding to Province never sees null at first.
        /// </summary>
        string province = string.Empty;

        public StoreSearchViewModel(Page page) : base(page) { }
        public string Province
        {
            get { return province; }
            set { SetProperty(ref province, value); }
        }
        public Command EmailCommand => emailCommand ?? (emailCommand = new Command(() => Device.OpenUri(new Uri("mailto:etc@northwindvoyages.example"))));
    }
}
