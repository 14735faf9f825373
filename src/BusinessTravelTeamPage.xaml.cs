/*
 * Lists the business travel team through a BusinessTravelTeamViewModel, reloading it with
 * GetTeamCommand each time the page appears and clearing the row selection after each tap. A
 * nested markup extension finds named elements for XAML.
 */
using System;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace MyShop
{
    public partial class BusinessTravelTeamPage : ContentPage
    {
        BusinessTravelTeamViewModel viewModel;

        public BusinessTravelTeamPage()
        {
            InitializeComponent();
            BindingContext = viewModel = new BusinessTravelTeamViewModel(this);
            Title = "Our Business Travel Team";
            BTMList.ItemSelected += (sender, e) => {
                ((ListView)sender).SelectedItem = null; // de-select the row
            };

        }

        protected override void OnAppearing()
        {
            base.OnAppearing();


            // Runs after base.OnAppearing on every appearance, so the list also reloads when the
            // user returns from a pushed page.
            viewModel.GetTeamCommand.Execute(null);

            NavigationPage.SetBackButtonTitle(this, "Back");

        }

        [ContentProperty("ElementName")]
        public class ElementSource : IMarkupExtension
        {
            public string ElementName { get; set; }

            /// <summary>
            /// Returns null when there is no root provider or the root is not an Element, and
            /// otherwise returns the element with that name.
            /// </summary>
            public object ProvideValue(IServiceProvider serviceProvider)
            {
                var rootProvider = serviceProvider.GetService(typeof(IRootObjectProvider)) as IRootObjectProvider;
                if (rootProvider == null)
                    return null;

                var root = rootProvider.RootObject as Element;
                if (root == null)
                    return null;

                return root.FindByName<Element>(ElementName);
            }
        }

    }
}
