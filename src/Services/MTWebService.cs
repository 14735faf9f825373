/*
 * Reads store, agent and team lists over HTTP, downloading the full JSON list on every call and
 * then filtering, sorting and reformatting it in memory. Each store query keeps only entries whose
 * Status is "Valid". It then rewrites State from an abbreviation to a full name and PhoneNumber
 * into area-dash-three-dash-four form. The coordinate query wraps each store in StoreWithDistance,
 * measures it through DistanceAlgorithm and returns the nearest eight. The IDataStore members for
 * writing, feedback and sync throw NotImplementedException.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft;
using Newtonsoft.Json;
using MyShop.DependencyServices;
using System.Threading.Tasks;
using System.Net.Http;




namespace MyShop.Services
{
    /// <summary>
    /// MTWebService
    /// Only fetches data from the MT web service no caching
    /// </summary>
    class MTWebService : IDataStore
    {


        /// <summary>
        /// Throws on every call; the query methods need no setup, because each creates its own
        /// HttpClient.
        /// </summary>
        public Task Init()
        {
            throw new NotImplementedException();
        }




        /// <summary>
        /// GetStoresAsync from web service
        /// Excludes stores whose status is not Valid
        /// </summary>
        public async Task<IEnumerable<Store>> GetStoresAsync()
        {
            // The filtered list replaces this one, so an empty response or one with no valid
            // stores yields an empty sequence.
            List<Store> Stores = new List<Store>();
            List<Store> StoresJSON = new List<Store>();
            string apiaddress = "https://www.shop-backend.example/api/branches";
            using (var client = new HttpClient())
            {
                StoresJSON = JsonConvert.DeserializeObject<List<Store>>(await client.GetStringAsync(apiaddress));
                // Only the exact, case-sensitive string "Valid" passes the filter.
                Stores = StoresJSON.Where(c => c.Status == "Valid").ToList();
                foreach (Store localstore in Stores)
                {
                    // A code the switch does not know becomes an empty string rather than staying
                    // as it was.
                    localstore.State = StateProvAbbrevToName(localstore.State);
                    // PhoneNumber needs at least seven characters, or Substring throws
                    // ArgumentOutOfRangeException; with AreaCode "604" and PhoneNumber "5551234"
                    // the result is "604-555-1234", and characters past the seventh are dropped.
                    localstore.PhoneNumber = localstore.AreaCode + "-" + localstore.PhoneNumber.Substring(0, 3) +
                    "-" + localstore.PhoneNumber.Substring(3, 4);
                }
            }

            return Stores;
        }

        /// <summary>
        /// Uses the same download and formatting as the parameterless overload, narrowed to the
        /// branch whose Id equals branchId; an unknown id gives an empty sequence.
        /// </summary>
        public async Task<IEnumerable<Store>> GetStoresAsync(int branchId)
        {
            List<Store> Stores = new List<Store>();
            List<Store> StoresJSON = new List<Store>();
            string apiaddress = "https://www.shop-backend.example/api/branches";
            using (var client = new HttpClient())
            {
                StoresJSON = JsonConvert.DeserializeObject<List<Store>>(await client.GetStringAsync(apiaddress));
                Stores = StoresJSON.Where(c => c.Status == "Valid" && c.Id == branchId).ToList();
                foreach (Store localstore in Stores)
                {
                    localstore.State = StateProvAbbrevToName(localstore.State);
                    localstore.PhoneNumber = localstore.AreaCode + "-" + localstore.PhoneNumber.Substring(0, 3) +
                    "-" + localstore.PhoneNumber.Substring(3, 4);
                }
            }

            return Stores;
        }

        /// <summary>
        /// The province must be the raw abbreviation from the service, such as "BC", because the
        /// filter runs before State is converted to the full name.
        /// </summary>
        public async Task<IEnumerable<Store>> GetStoresAsync(string province)
        {
            List<Store> Stores = new List<Store>();
            List<Store> StoresJSON = new List<Store>();
            string apiaddress = "https://www.shop-backend.example/api/branches";
            using (var client = new HttpClient())
            {
                StoresJSON = JsonConvert.DeserializeObject<List<Store>>(await client.GetStringAsync(apiaddress));
                Stores = StoresJSON.Where(c => c.Status == "Valid" && c.State == province).ToList();
                foreach (Store localstore in Stores)
                {
                    localstore.State = StateProvAbbrevToName(localstore.State);
                    localstore.PhoneNumber = localstore.AreaCode + "-" + localstore.PhoneNumber.Substring(0, 3) +
                    "-" + localstore.PhoneNumber.Substring(3, 4);
                }
            }

            return Stores;
        }



        /// <summary>
        /// Adds the computed distance to Store; the coordinate overload creates it and still
        /// returns it typed as Store.
        /// </summary>
        public class StoreWithDistance : Store
        {
            public double Distance;
        }

        /// <summary>
        /// Returns at most eight valid stores nearest the given point, closest first.
        /// </summary>
        public async Task<IEnumerable<Store>> GetStoresAsync( double latitude, double longitude)
        {
            List<Store> Stores = new List<Store>();
            List<StoreWithDistance> MyStoresFull = new List<StoreWithDistance>();
            List<StoreWithDistance> MyStores = new List<StoreWithDistance>();
            List<Store> StoresJSON = new List<Store>();
            string apiaddress = "https://www.shop-backend.example/api/branches";
            using (var client = new HttpClient())
            {
                StoresJSON = JsonConvert.DeserializeObject<List<Store>>(await client.GetStringAsync(apiaddress));
                // Every Store property is copied by hand, so a property not listed here keeps its
                // default. DistanceBetweenPlaces takes longitude before latitude, and the result
                // is rounded to two decimals, so 12.3456 becomes 12.35.
                MyStoresFull = StoresJSON.Where(c => c.Status == "Valid").ToList()
                    .Select(c =>
                    new StoreWithDistance()
                    {
                        Id = c.Id,
                        Name = c.Name,
                        StreetAddress = c.StreetAddress,
                        AreaCode = c.AreaCode,
                        City = c.City,
                        PhoneNumber = c.PhoneNumber,
                        ZipCode = c.ZipCode,
                        State = c.State,
                        Hours = c.Hours,
                        Country = c.Country,
                        Image = c.Image,
                        LocationCode = c.LocationCode,
                        LocationHint = c.LocationHint,
                        Status = c.Status,
                        Version = c.Version,
                        Latitude = c.Latitude,
                        Longitude = c.Longitude,
                        Distance = Math.Round(DistanceAlgorithm.DistanceBetweenPlaces(longitude, latitude, c.Longitude, c.Latitude), 2)
                    })
                    .ToList();
                // Stores without coordinates get -1 and are dropped by the >= 0 test; the rest are
                // sorted ascending and cut to eight, so fewer located stores are all returned.
                MyStores = MyStoresFull.Where(c => c.Distance >= 0).OrderBy(c => c.Distance).Take(8).ToList();
                foreach (StoreWithDistance localstore in MyStores)
                {
                    // LocationCode is overwritten with the rounded distance as text in the current
                    // culture, so 12.35 becomes "12.35" and is visible through the base Store
                    // type.
                    localstore.LocationCode = localstore.Distance.ToString();
                    localstore.State = StateProvAbbrevToName(localstore.State);
                    localstore.PhoneNumber = localstore.AreaCode + "-" + localstore.PhoneNumber.Substring(0, 3) +
                    "-" + localstore.PhoneNumber.Substring(3, 4);
                }
            }
            return MyStores;
        }



        /// <summary>
        /// GetAgentsForBranchAsync(int branchId) 
        /// </summary>
        public async Task<IEnumerable<Agent>> GetAgentsForBranchAsync(int branchId)
        {
            // Downloads every agent and keeps those whose BranchId equals branchId; no match gives
            // an empty list.
            List<Agent> MyAgents = new List<Agent>();
            string apiaddress = "https://www.shop-backend.example/api/agents";
            using (var client = new HttpClient())
            {
                MyAgents = JsonConvert.DeserializeObject<List<Agent>>(await client.GetStringAsync(apiaddress)).Where(c => c.BranchId == branchId).ToList();
            }
            return MyAgents;
        }



        /// <summary>
        /// GetBusinessTravelTeamAsync
        /// </summary>
        public async Task<IEnumerable<BTMEmployee>> GetBusinessTravelTeamAsync()
        {
            // Returns the whole team ordered ascending by SortOrder; OrderBy is stable, so equal
            // SortOrder values keep the order the service sent.
            List<BTMEmployee> MyAgents = new List<BTMEmployee>();
            string apiaddress = "https://www.shop-backend.example/api/businessdirectors";
            using (var client = new HttpClient())
            {
                MyAgents = JsonConvert.DeserializeObject<List<BTMEmployee>>(await client.GetStringAsync(apiaddress)).OrderBy(c => c.SortOrder).ToList();
            }
            return MyAgents;
        }



        /// <summary>
        /// GetAgentsByNameAsync
        /// </summary>
        public async Task<IEnumerable<Agent>> GetAgentsByNameAsync(string FirstName, string LastName)
        {
            // A null FirstName or LastName disables that condition, so passing both as null
            // returns every agent. Otherwise each name is a case-insensitive substring test, where
            // "ann" matches "Joanne" and an empty string matches everyone.
            List<Agent> MyAgents = new List<Agent>();
            string apiaddress = "https://www.shop-backend.example/api/agents";
            using ( var client = new HttpClient())
            {
                MyAgents = JsonConvert.DeserializeObject<List<Agent>>(await client.GetStringAsync(apiaddress))
                    .Where(c => (FirstName == null || c.FirstName.ToLower().Contains(FirstName.ToLower()))
                    && (LastName == null || c.LastName.ToLower().Contains(LastName.ToLower())))
                    .ToList();
            }
            return MyAgents;
        }


        /// <summary>
        /// StateProvAbbrevToName
        /// </summary>
        private string StateProvAbbrevToName(string stateProv)
        {
            // Maps two-letter province and territory codes to display names. The match is exact
            // and case-sensitive, so only the upper-case codes listed here are converted.
            switch (stateProv)
            {
                case "BC":
                    return "British Columbia";
                case "AB":
                    return "Alberta";
                case "MB":
                    return "Manitoba";
                case "PQ":
                    return "Quebec";
                case "PE":
                    return "PEI";
                case "ON":
                    return "Ontario";
                case "NL":
                    return "Newfoundland";
                case "NB":
                    return "New Brunswick";
                case "NS":
                    return "Nova Scotia";
                case "SK":
                    return "Saskatchewan";
                case "NT":
                    return "Northwest Territories";
                case "NU":
                    return "Nunavut";
                case "YT":
                    return "Yukon";
                // Any unlisted code or null returns an empty string, which then replaces the
                // store's State.
                default:
                    return "";
            }
        }


        /// <summary>
        /// This member and every write, feedback and sync member below throw
        /// NotImplementedException on each call.
        /// </summary>
        public Task<Store> AddStoreAsync(Store store)
        {
            throw new NotImplementedException();
        }

        public Task<bool> RemoveStoreAsync(Store store)
        {
            throw new NotImplementedException();
        }

        public Task<Store> UpdateStoreAsync(Store store)
        {
            throw new NotImplementedException();
        }

        public Task<Feedback> AddFeedbackAsync(Feedback feedback)
        {
            throw new NotImplementedException();
        }

        public Task<IEnumerable<Feedback>> GetFeedbackAsync()
        {
            throw new NotImplementedException();
        }

        public Task<bool> RemoveFeedbackAsync(Feedback feedback)
        {
            throw new NotImplementedException();
        }

        public Task SyncStoresAsync()
        {
            throw new NotImplementedException();
        }

        public Task SyncFeedbacksAsync()
        {
            throw new NotImplementedException();
        }

        /// <summary>
        /// Computes great-circle distance; the private constructor leaves only the static methods
        /// usable.
        /// </summary>
        public class DistanceAlgorithm
        {
            const double PIx = 3.141592653589793;
            /// <summary>
            /// The distance is a central angle in radians times Radius, so it comes out in whatever
            /// length unit Radius is expressed in.
            /// </summary>
            const double Radius = 6378.16;

            private DistanceAlgorithm()
            {
            }

            /// <summary>
            /// Convert degrees to Radians
            /// </summary>
            /// <param name="x">Degrees</param>
            /// <returns>The equivalent in radians</returns>
            public static double Radians(double x)
            {
                // For example, 180 degrees gives PIx and 90 gives half of it.
                return x * PIx / 180;
            }


            /// <summary>
            /// Calculate the distance between two places.
            /// </summary>
            public static double DistanceBetweenPlaces(double lon1, double lat1, double? lon2, double? lat2)
            {
                // A missing store coordinate returns -1, a value real distances never take, and
                // the coordinate query uses it to drop that store.
                if (!lon2.HasValue || !lat2.HasValue)
                    return -1;

                double dlon = Radians(lon2.Value - lon1);
                double dlat = Radians(lat2.Value - lat1);

                // Haversine term: a runs from 0 for identical points to 1 for points on opposite
                // sides of the sphere.
                double a = (Math.Sin(dlat / 2) * Math.Sin(dlat / 2)) +
                            Math.Cos(Radians(lat1)) * Math.Cos(Radians(lat2.Value)) *
                            (Math.Sin(dlon / 2) * Math.Sin(dlon / 2));

                // Atan2 of sqrt(a) and sqrt(1 - a) gives the central angle, so identical points
                // give an angle, and a distance, of 0.
                double angle = 2 * Math.Atan2(Math.Sqrt(a), Math.Sqrt(1 - a));
                double d = angle * Radius;

                return d;
            }
        }

    }


}
