/*
 * Tablet store browser that pairs a store list with a detail pane. The pane starts with a "Select
 * a Shop" prompt and is replaced by a new store page each time the list reports a selection.
 */
using Xamarin.Forms;

namespace MyShop.Views.Tablet
{
    public class StoresTabletPage : MasterDetailPage
    {
        public StoresTabletPage()
        {
            this.Title = "Stores";
            Master = new StoresPage();

            var page = new ContentPage();
            var layout = new StackLayout { VerticalOptions = LayoutOptions.Center, HorizontalOptions = LayoutOptions.Center };
            layout.Children.Add(new Label { Text = "Select a Shop", FontSize = Device.GetNamedSize(NamedSize.Large, typeof(Label)) });
            page.Content = layout;
            Detail = page;

            ((StoresPage)Master).ItemSelected = (store) =>
            {
                Detail = new StorePage(store);
            };

            // The list pane opens at start so a store can be picked before any detail exists.
            IsPresented = true;
        }

        protected override bool OnBackButtonPressed()
        {
            // Back is handled normally only while the list is showing; otherwise the press reveals
            // the list and is consumed.
            if (IsPresented)
            {
                return base.OnBackButtonPressed();
            }
            else
            {
                IsPresented = true;
                return true;
            }
        }

        private void OnItemSelected(Store store)
        {
            Detail = new StorePage(store);

        }
    }
}
