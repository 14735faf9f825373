/*
 * Defines the itinerary row stored in SQLite, whose ID SQLite assigns on insert.
 */
using SQLite;


namespace MyShop.Model
{
    public class ItineraryItem
    {
        [PrimaryKey, AutoIncrement]
        public int ID { get; set; }
        public string PNRLocator { get; set; }
        public string LastName { get; set; }
        public string Title { get; set; }
    }


}
