/*
 * Derives from Entry, and its empty constructor adds nothing, so it behaves exactly like Entry.
 */
using Xamarin.Forms;

namespace MyShop
{
    public class UppercaseEntry : Entry
    {

        public UppercaseEntry()
        {

        }
    }
}
