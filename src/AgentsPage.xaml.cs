/*
 * Shows a list of agents, either for one store or for a first and last name search, by binding the
 * page to an AgentsViewModel that loads agents through GetAgentsCommand. The store constructor
 * leaves loading to OnAppearing, while the name constructor loads at once and OnAppearing loads
 * again. A nested markup extension lets XAML reach a named element of the page.
 */
using MyShop;
using System;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace MyShop
{
    public partial class AgentsPage : ContentPage
    {
        AgentsViewModel viewModel;

        public AgentsPage(Store store)
        {
            InitializeComponent();

            BindingContext = viewModel = new AgentsViewModel( store, this);
            AgentList.ItemSelected += (sender, e) => {
                ((ListView)sender).SelectedItem = null; // de-select the row
            };

        }

        public AgentsPage(string firstName, string lastName)
        {
            InitializeComponent();
            // Names are trimmed only when not null, so a null name reaches the view model
            // unchanged.
            if (firstName != null)
                firstName = firstName.Trim();

            if (lastName != null)
                lastName = lastName.Trim();

            BindingContext = viewModel = new AgentsViewModel(firstName,lastName, this);
            viewModel.GetAgentsCommand.Execute(null);
        }

        protected override void OnAppearing()
        {

            // Runs on every appearance, including the first one after the name constructor has
            // already started a load.
            viewModel.GetAgentsCommand.Execute(null);

            base.OnAppearing();
            NavigationPage.SetBackButtonTitle(this, "Back");

        }

        [ContentProperty("ElementName")]
        public class ElementSource : IMarkupExtension
        {
            public string ElementName { get; set; }

            /// <summary>
            /// Gets the page root from the XAML service provider and looks up ElementName in it,
            /// returning null when there is no root provider or the root is not an Element.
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
