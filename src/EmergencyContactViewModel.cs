/*
 * Backs an emergency contact page with cached commands that dial one of two fixed numbers or email
 * an address chosen by brand.
 */
using System;
using Xamarin.Forms;
using MyShop.Helpers;

namespace MyShop
{
  public class EmergencyContactViewModel : BaseViewModel
  {
    public EmergencyContactViewModel(Page page) : base(page)
    {
    }

    Command callCommand1800;
    public Command CallCommand1800
    {
      get
      {
        // Created once and cached, so every binding shares this instance.
        return callCommand1800 ?? (callCommand1800 = new Command(() =>
        {

          var phoneDialer = Plugin.Messaging.CrossMessaging.Current.PhoneDialer;
          // Both dial commands check CanMakePhoneCall first and are silently ignored on devices
          // without telephony.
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
        return callCommandIntl ?? (callCommandIntl = new Command(() =>
        {

          var phoneDialer = Plugin.Messaging.CrossMessaging.Current.PhoneDialer;
          if (phoneDialer.CanMakePhoneCall)
            phoneDialer.MakePhoneCall(Utils.CleanPhone("1-800-555-0101"));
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
          // Picks the recipient by brand; Settings.Brand returns Maritime, so the second address
          // is used.
          if (Settings.Brand == Settings.brandname.DraviTia)
          {
            Device.OpenUri(new Uri("mailto:etc@agency-two.example"));
          }
          else
          {
            Device.OpenUri(new Uri("mailto:etc@agency-one.example"));
          }
        }));
      }
    }
  }
}
