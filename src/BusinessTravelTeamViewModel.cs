/*
 * Loads the business travel team into a bindable collection and offers commands to map to a store,
 * dial a number or start an email. GetTeamCommand runs the loader, which sets IsBusy so the
 * command disables itself during a load. The loader then clears and refills BTMEmployees, making
 * each image path absolute, and shows an alert if the fetch fails.
 */
using System;
using System.Collections.ObjectModel;
using System.Threading.Tasks;
using MyShop.Helpers;

using Xamarin.Forms;
using Xamarin;
using Plugin.ExternalMaps;
using Plugin.ExternalMaps.Abstractions;
using Plugin.Messaging;

namespace MyShop
{
  public class BusinessTravelTeamViewModel : BaseViewModel
  {
    readonly IDataStore dataStore;

    Command navigateCommand;
    Command callCommand;
    Command emailCommand;
    Command getTeamCommand;

    /// <summary>
    /// The constructor never sets this, so callers must assign it before NavigateCommand runs,
    /// since navigation reads its name and coordinates.
    /// </summary>
    public Store Store { get; set; }
    public string FirstName { get; set; }
    public string LastName { get; set; }

    public ObservableCollection<BTMEmployee> BTMEmployees { get; set; }
    public BusinessTravelTeamViewModel(Page page) : base(page)
    {
      BTMEmployees = new ObservableCollection<BTMEmployee>();
      dataStore = DependencyService.Get<IDataStore>();
    }

    public Command NavigateCommand
    {
      get
      {
        return navigateCommand ?? (navigateCommand = new Command(() =>
        {
          CrossExternalMaps.Current.NavigateTo(Store.Name, Store.Latitude, Store.Longitude, NavigationType.Default);
        }));
      }
    }
    public Command CallCommand
    {
      get
      {
        // The parameter must be non-null for ToString; on a device that cannot place calls, the
        // command does nothing.
        return callCommand ?? (callCommand = new Command((phone) =>
        {
          var phoneDialer = CrossMessaging.Current.PhoneDialer;
          if (phoneDialer.CanMakePhoneCall)
            phoneDialer.MakePhoneCall(Utils.CleanPhone(phone.ToString()));
        }));
      }
    }
    public Command EmailCommand
    {
      get
      {
        return emailCommand ?? (emailCommand = new Command((email) =>
        {
          Device.OpenUri(new Uri("mailto:" + email.ToString()));
        }));
      }
    }

    public Command GetTeamCommand
    {
      get
      {
        return getTeamCommand ?? (getTeamCommand = new Command(async () =>
        {
          await ExecuteGetAgentsCommand();

        }, () =>
        {
          return !IsBusy;
        }));
      }
    }

    async Task ExecuteGetAgentsCommand()
    {
      // Loads team members despite its name; the IsBusy check stops overlapping loads.
      if (IsBusy)
        return;

      IsBusy = true;
      GetTeamCommand.ChangeCanExecute();

      bool showAlert = false;

      try
      {
        BTMEmployees.Clear();
        foreach (var agent in await dataStore.GetBusinessTravelTeamAsync())
        {
          // Prefixes a shorter base address than the one AgentsViewModel uses for agent images.
          agent.ImageUri = "http://www.agency-one.example/" + agent.ImageUri;
          BTMEmployees.Add(agent);
        }
      }
      catch (Exception ex)
      {
        showAlert = true;
        Insights.Report(ex);
      }
      finally
      {
        IsBusy = false;
        GetTeamCommand.ChangeCanExecute();
      }

      if (showAlert)
        await page.DisplayAlert("Uh Oh :(", "Unable to get team information.", "OK");
    }

  }
}
