/*
 * Starts the app with a navigation page over HomePage and gives the whole app one lazily created
 * itinerary database. Grouping adds a key to an observable collection so that grouped lists can
 * bind to it.
 */
using Xamarin.Forms;
using MyShop.Model;
using MyShop.Interfaces;
using MyShop.Views;

namespace MyShop
{
    public class App : Application
    {
        private static ItineraryDatabase database;


        public App()
        {
            MainPage = new NavigationPage(new HomePage()) { BarTextColor = Color.White };


        }

        public static ItineraryDatabase Database
        {
            get
            {
                if (database == null)
                {
                    // Created on first access at the platform's local path for
                    // ItineraryDatabase.db3, then reused by every later call.
                    database = new ItineraryDatabase(DependencyService.Get<IFileHelper>().GetLocalFilePath("ItineraryDatabase.db3"));

                }
                return database;
            }
        }

        protected override void OnStart()
        {
            // Handle when your app starts
        }

        protected override void OnSleep()
        {
            // Handle when your app sleeps
        }

        protected override void OnResume()
        {
            // Handle when your app resumes
        }

    }

    public class Grouping<K, T> : System.Collections.ObjectModel.ObservableCollection<T>
    {
        public K Key { get; private set; }

        public Grouping(K key, System.Collections.Generic.IEnumerable<T> items)
        {
            Key = key;
            foreach (var item in items)
                this.Items.Add(item);
        }
    }
}
