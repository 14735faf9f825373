/*
 * Strips every non-digit character from a phone string; for example, "(604) 555-1234" becomes
 * "6045551234".
 */
using System;
using System.Text.RegularExpressions;

namespace MyShop.Helpers
{
    public static class Utils
    {
        static Regex digitsOnly = new Regex(@"[^\d]");

        public static string CleanPhone(this string phone)
        {
            return digitsOnly.Replace(phone, string.Empty);
        }


    }
}
