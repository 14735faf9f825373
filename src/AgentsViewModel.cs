/*
 * Loads agents into a bindable collection, either for one store's branch or by first and last
 * name, and offers commands to map to the store, dial a number or start an email. Which
 * constructor is used decides the lookup, because GetAgentsCommand checks whether Store is null.
 * Both loaders toggle IsBusy, which the command's can-execute check reads. On failure they report
 * the exception and then show an alert.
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
  public class AgentsViewModel : BaseViewModel
  {
    readonly IDataStore dataStore;
    Command navigateCommand;
    Command callCommand;
    Command emailCommand;

    public Store Store { get; set; }
    public string FirstName { get; set; }
    public string LastName { get; set; }

    Command getAgentsCommand;
    public ObservableCollection<Agent> Agents { get; set; }
    public AgentsViewModel(Store store, Page page)
      : base(page)
    {
      this.Store = store;
      Agents = new ObservableCollection<Agent>();
      dataStore = DependencyService.Get<IDataStore>();
    }

    public AgentsViewModel(string firstName, string lastName, Page page)
      : base(page)
    {
      FirstName = firstName;
      LastName = lastName;
      Agents = new ObservableCollection<Agent>();
      dataStore = DependencyService.Get<IDataStore>();
    }


    public Command NavigateCommand
    {
      get
      {
        // Reads Store's name and coordinates, so Store must be set before this executes; only the
        // store constructor sets it.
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
        // The command parameter is the phone number and must be non-null for ToString; nothing
        // happens when the device cannot place calls.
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

    public Command GetAgentsCommand
    {
      get
      {
        // The kind of command is fixed on first access and cached in getAgentsCommand, so
        // assigning Store after that does not switch from the name lookup to the branch lookup.
        if (Store == null)
        {
          return getAgentsCommand ?? (getAgentsCommand = new Command(async () =>
          {
            await ExecuteGetAgentsCommandByName();
          }, () =>
          {
            return !IsBusy;
          }));
        }

        return getAgentsCommand ?? (getAgentsCommand = new Command(async () =>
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
      // Stops overlapping loads; ChangeCanExecute makes bound controls re-query !IsBusy and
      // disable while the load runs.
      if (IsBusy)
        return;

      IsBusy = true;
      GetAgentsCommand.ChangeCanExecute();

      bool showAlert = false;

      try
      {
        // Cleared before the fetch, so a failed load leaves the list empty rather than showing the
        // previous results.
        Agents.Clear();
        // Convert.ToInt16 throws for an Id outside -32768..32767, and the catch block turns that
        // into the alert.
        foreach (var agent in await dataStore.GetAgentsForBranchAsync(Convert.ToInt16(Store.Id)))
        {
          // Turns the stored file name into an absolute address: for example, a.jpg becomes the
          // fixed base address followed by a.jpg.
          agent.ImageUri = "http://www.agency-one.example/_uploads/agents/" + agent.ImageUri;
          Agents.Add(agent);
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
        GetAgentsCommand.ChangeCanExecute();
      }

      // Shown after finally, so the command is already re-enabled while the alert is awaited.
      if (showAlert)
        await page.DisplayAlert("Uh Oh :(", "Unable to get agents.", "OK");
    }


    async Task ExecuteGetAgentsCommandByName()
    {
      if (IsBusy)
        return;

      IsBusy = true;
      string error = "";
      GetAgentsCommand.ChangeCanExecute();

      bool showAlert = false;

      try
      {
        Agents.Clear();
        foreach (var agent in await dataStore.GetAgentsByNameAsync(FirstName, LastName))
        {
          agent.ImageUri = "http://www.agency-one.example/_uploads/agents/" + agent.ImageUri;
          Agents.Add(agent);
        }
      }
      catch (Exception ex)
      {
        showAlert = true;
        Insights.Report(ex);
        // The full exception text is appended directly onto the alert message.
        error = ex.ToString();
      }
      finally
      {
        IsBusy = false;
        GetAgentsCommand.ChangeCanExecute();
      }

      if (showAlert)
        await page.DisplayAlert("", "Unable to get agents" + error, "OK");
    }
  }
}
