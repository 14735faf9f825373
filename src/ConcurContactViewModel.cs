/*
 * Backs a contact page with three cached commands: dial one fixed support number, email a help
 * address chosen by brand, and open an external web page in the browser.
 */
using System;

using Xamarin.Forms;
using MyShop.Helpers;

namespace MyShop
{
    public class ConcurContactViewModel : BaseViewModel
    {
        public ConcurContactViewModel(Page page):base(page)
        {
        }


        Command callCommand1800;
        public Command CallCommand1800
        {
            get
            {
                return callCommand1800 ?? (callCommand1800 = new Command(() =>
                {
		      var phoneDialer = Plugin.Messaging.CrossMessaging.Current.PhoneDialer;
		      // Does nothing when the device reports it cannot place calls.
		      if (phoneDialer.CanMakePhoneCall)
		        phoneDialer.MakePhoneCall(Utils.CleanPhone("1-800-555-0102"));
		    }));
            }
        }

		Command emailCommand;
		public Command EmailCommand
		{
			get
			{
				return emailCommand ?? (emailCommand = new Command(() =>
				{
				  // The brand decides the help address; Settings.Brand returns Maritime, so the
				  // else branch is the one taken.
				  if (Settings.Brand == Settings.brandname.DraviTia)
				  {
					Device.OpenUri(new Uri("mailto:onlinehelp@agency-two.example"));
				  }
				  else
				  {
					Device.OpenUri(new Uri("mailto:onlinehelp@agency-one.example"));
				  }
				}));
			}
		}

        Command concurLinkCommand;
        public Command ConcurLinkCommand
        {
            get
            {
                return concurLinkCommand ?? (concurLinkCommand = new Command(() =>
                {
                    Device.OpenUri(new Uri("https://www.concursolutions.com/default.asp"));
                }));
            }
        }

    }
}
