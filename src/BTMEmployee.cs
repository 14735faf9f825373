/*
 * Holds one business travel team member for JSON deserialization. Only ImageUri is renamed, to the
 * Image key, and the constructor's defaults remain for any key the JSON omits.
 */
using Newtonsoft.Json;

namespace MyShop
{
    public class BTMEmployee
    {
        public BTMEmployee()
        {
            Name = string.Empty;
            Title = string.Empty;
            ID = 0;
            Phone = string.Empty;
            Email = string.Empty;
            ImageUri = string.Empty;
            SortOrder = string.Empty;
        }

        public int ID { get; set; }

        public string Name { get; set; }

        [JsonProperty(PropertyName = "Image")]
        public string ImageUri { get; set; }

        public string Title { get; set; }

        public string Email { get; set; }

        public string Phone { get; set; }

        public string SortOrder { get; set; }
    }
}
