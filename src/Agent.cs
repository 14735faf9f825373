/*
 * Holds one agent record as deserialized by Json.NET, with each property mapped to the source's
 * own key through JsonProperty; the constructor seeds every field, so keys absent from the JSON
 * leave empty strings, zero or false rather than null.
 */
using Newtonsoft.Json;

namespace MyShop
{
    public class Agent
    {
        public Agent()
        {
            FirstName = string.Empty;
            LastName = string.Empty;
            Title = string.Empty;
            BranchId = 0;
            Phone = string.Empty;
            Email = string.Empty;
            SpeaksFrench = false;
            ImageUri = string.Empty;
        }

        [JsonProperty(PropertyName = "branchIDField")]
        public int BranchId { get; set; }

        [JsonProperty(PropertyName = "fNameField")]
        public string FirstName { get; set; }

        [JsonProperty(PropertyName = "lNameField")]
        public string LastName { get; set; }

        /// <summary>
        /// Arrives as a bare file name that the agents view model prefixes with a fixed base
        /// address before display.
        /// </summary>
        [JsonProperty(PropertyName = "image")]
        public string ImageUri { get; set; }

        [JsonProperty(PropertyName = "titleField")]
        public string Title { get; set; }

        [JsonProperty(PropertyName = "emailField")]
        public string Email { get; set; }

        [JsonProperty(PropertyName = "phoneField")]
        public string Phone { get; set; }

        [JsonProperty(PropertyName = "speaksFrenchField")]
        public bool SpeaksFrench { get; set; }
    }
}
