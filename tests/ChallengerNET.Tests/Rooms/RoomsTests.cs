using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Rooms
{
    /// <summary>
    /// The rooms assistant ~/Panels/Computer/Assistants/Rooms/Rooms.aspx in the served site: it lists the
    /// rooms of the maps, and a room chosen for a device without one, saved, lands in the device's node.
    /// </summary>
    [Collection("Site")]
    public class RoomsTests
    {
        private const string RoomsPage = "Panels/Computer/Assistants/Rooms/Rooms.aspx";

        private readonly SiteFixture _site;

        public RoomsTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheRoomsAreListedAndARoomChosenForADeviceIsSaved()
        {
            _site.WriteProperty(Path.Combine("Maps", "Apartment"), "Rooms", "Apartment kitchen\r\nApartment hall");
            HttpClient client = _site.NewClient();

            string page = await client.GetStringAsync(RoomsPage);
            Assert.Contains("value=\"Apartment kitchen\" name=\"ctl00$ContentPlaceHolder$", page);
            Assert.Contains("value=\"Apartment hall\" name=\"ctl00$ContentPlaceHolder$", page);

            // The room picker in SampleRelais's row of the devices without a room.
            string picker = Regex.Match(page, "name=\"([^\"]*RoomDropDownList)\"(?:(?!<select).)*?SampleRelais", RegexOptions.Singleline).Groups[1].Value;
            var fields = new Dictionary<string, string>
            {
                [picker] = "Apartment hall",
                ["ctl00$ContentPlaceHolder$SaveRoomAssignments"] = "",
                ["__VIEWSTATE"] = Hidden(page, "__VIEWSTATE"),
                ["__EVENTVALIDATION"] = Hidden(page, "__EVENTVALIDATION"),
            };
            // Encoded here: FormUrlEncodedContent refuses a field as long as a big view state.
            HttpResponseMessage response = await client.PostAsync(RoomsPage, new StringContent(string.Join("&", fields.Select(field => WebUtility.UrlEncode(field.Key) + "=" + WebUtility.UrlEncode(field.Value))), Encoding.UTF8, "application/x-www-form-urlencoded"));

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Equal("Apartment hall", File.ReadAllText(Path.Combine(_site.DataRoot, "Actors", "Relais", "SampleRelais", "Room.txt")).Trim('\uFEFF'));
        }

        private static string Hidden(string page, string id)
        {
            return Regex.Match(page, "id=\"" + id + "\" value=\"([^\"]*)\"").Groups[1].Value;
        }
    }
}
