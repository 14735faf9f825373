/*
 * Presents one store: its formatted hours and address lines, commands that navigate there in an
 * external maps app or dial its phone, and a command that loads the store's agents into an
 * observable collection. Agents come from an IDataStore resolved through DependencyService, and
 * each image path gets a web address prefix. A failure is reported, and an alert is shown after
 * the busy state is cleared.
 */
using Plugin.ExternalMaps;
using Plugin.Messaging;
using MyShop.Helpers;
using System;
using System.Collections.ObjectModel;
using System.Threading.Tasks;
using Xamarin.Forms;

using Plugin.Settings;
using Xamarin;

namespace MyShop
{
    public class StoreViewModel : BaseViewModel
    {
        readonly IDataStore dataStore;
        Command navigateCommand;
        Command callCommand;
        Command getAgentsCommand;
        public Store Store { get; set; }
        public ObservableCollection<Agent> Agents { get; set; }
        public string Hours
        {
            // Each semicolon becomes two spaces, so "9-5;Sat 10-2" becomes "9-5  Sat 10-2".
            get { return string.Format("{0}", Store.Hours.Replace(";", "  ")); }
        }

        public string Address1
        {
            get { return Store.StreetAddress; }
        }

        public string Address2
        {
            // For example, City Springfield, State IL and ZipCode 62701 give "Springfield, IL
            // 62701".
            get { return string.Format("{0}, {1} {2}", Store.City, Store.State, Store.ZipCode); }
        }

        public StoreViewModel(Store store, Page page) : base(page)
        {
            Store = store;
            Agents = new ObservableCollection<Agent>();
            dataStore = DependencyService.Get<IDataStore>();
        }

        public Command NavigateCommand => navigateCommand ?? (navigateCommand = new Command(() => CrossExternalMaps.Current.NavigateTo(Store.Name, Store.Latitude, Store.Longitude)));
        public Command CallCommand => callCommand ?? (callCommand = new Command(() =>
        {
            var phoneDialer = CrossMessaging.Current.PhoneDialer;
            // The phone is dialed only when the device reports it can make calls; otherwise the
            // command does nothing.
            if (phoneDialer.CanMakePhoneCall)
            {
                CrossMessaging.Current.PhoneDialer.MakePhoneCall(Utils.CleanPhone(Store.PhoneNumber));
            }
        }));

        /// <summary>
        /// The canExecute delegate reads IsBusy, so ChangeCanExecute must follow every change of
        /// IsBusy for bound controls to enable or disable.
        /// </summary>
        public Command GetAgentsCommand => getAgentsCommand ?? (getAgentsCommand = new Command(async () => await ExecuteGetAgentsCommand(), () => { return !IsBusy; }));

        private async Task ExecuteGetAgentsCommand()
        {

            // Command.Execute does not check canExecute, so this guard stops a second load from
            // starting while one is running.
            if (IsBusy)
                return;
            IsBusy = true;
            GetAgentsCommand.ChangeCanExecute();
            var showAlert = false;
            try
            {
                Agents.Clear();
                // A failed Int16 conversion of Store.Id is caught below in the same way as a
                // failed fetch.
                var agents = await dataStore.GetAgentsForBranchAsync(Convert.ToInt16(Store.Id));
                foreach (Agent s in agents)
                {
                     // Changes the agent objects returned by the data store in place.
                     s.ImageUri = "http://www.northwindvoyages.example/_uploads/agents/" + s.ImageUri;
                    Agents.Add(s);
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
            // The alert is awaited outside the try/finally block, so IsBusy is already false while
            // the alert is showing.
            if (showAlert)
            {
                await page.DisplayAlert("Uh Oh :(", "Unable to get agents.", "OK");
            }
        }

    }
}
