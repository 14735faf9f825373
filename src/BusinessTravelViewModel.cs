/*
 * Backs a business travel page with commands that dial fixed support numbers, open fixed web pages
 * or start an email to a fixed address. Each command is created on first access and cached in its
 * field, so bindings always get the same instance. None of them takes a parameter or tracks busy
 * state, and the dial commands do nothing on devices that cannot place calls.
 */
using System;
using Xamarin.Forms;
using MyShop.Helpers;

namespace MyShop
{
    public class BusinessTravelViewModel : BaseViewModel
    {
        public BusinessTravelViewModel(Page page) : base(page)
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
                    if (phoneDialer.CanMakePhoneCall)
                        phoneDialer.MakePhoneCall(Utils.CleanPhone("1-800-555-0100"));
                }));
            }
        }

        Command callCommandIntl;
        public Command CallCommandIntl
        {
          get
          {
            // Follows the same steps as CallCommand1800, with a different fixed number.
            return callCommandIntl ?? (callCommandIntl = new Command(() =>
            {

              var phoneDialer = Plugin.Messaging.CrossMessaging.Current.PhoneDialer;
              if (phoneDialer.CanMakePhoneCall)
                phoneDialer.MakePhoneCall(Utils.CleanPhone("1-800-555-0101"));
            }));
          }
        }

        Command onlineReportingCommand;
        public Command OnlineReportingCommand
        {
            get
            {
                return onlineReportingCommand ?? (onlineReportingCommand = new Command(() =>
                {
						// Hands the reporting login page to the platform's default handler through
						// Device.OpenUri, which leaves the app.
						Device.OpenUri(new Uri("https://www.ibanksystems.com/ibankv4/ksLoginFrame.cfm?agclient=maritime"));

                }));
            }
        }

        Command contactTeamCommand;
        public Command ContactTeamCommand
        {
            get
            {
                return contactTeamCommand ?? (contactTeamCommand = new Command(() =>
                {
                    // Opens the team page in the browser instead of loading team data inside the
                    // app.
                    Device.OpenUri(new Uri("http://business.agency-one.example/our-team"));
                }));
            }
        }

        Command extranetCommand;
        public Command ExtranetCommand
        {
            get
            {
                return extranetCommand ?? (extranetCommand = new Command(() =>
                {
                    Device.OpenUri(new Uri("https://extranet.agency-one.example/login.aspx"));
                }));
            }
        }

        Command whyMaritimeCommand;
        public Command WhyMaritimeCommand
        {
            get
            {
                return whyMaritimeCommand ?? (whyMaritimeCommand = new Command(() =>
                {
                    // Chooses the landing page by brand; Settings.Brand returns Maritime, so the
                    // second address is the one opened.
                    if (Settings.Brand == Settings.brandname.DraviTia)
                    {
                      Device.OpenUri(new Uri("https://business.agency-two.example/why-dravitia?x=NHMdzqFAp8%2fWMf2WjIqEpCehSKDg5YNE"));
                    }
                    else
                    { 
                      Device.OpenUri(new Uri("https://business.agency-one.example/why-maritime2"));
                    }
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
                    // Opens the mail composer addressed to one fixed recipient, with no subject or
                    // body.
                    Device.OpenUri(new Uri("mailto:etc@agency-one.example"));
                }));
            }
        }

    }
}
