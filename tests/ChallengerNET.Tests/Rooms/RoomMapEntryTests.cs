using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.Panels;
using Xunit;

namespace ChallengerNET.Tests.Rooms
{
    /// <summary>
    /// The rooms assistant's map entries (113 MapEntry) in the served site: each map shows its rooms and a
    /// box for a new room, which the add button stores in the map's room list; a room the map has already
    /// (in other case) is not added twice.
    /// </summary>
    [Collection("Site")]
    public class RoomMapEntryTests
    {
        private const string RoomsPage = "Panels/Computer/Assistants/Rooms/Rooms.aspx";

        private readonly SiteFixture _site;

        public RoomMapEntryTests(SiteFixture site)
        {
            _site = site;
        }

        private async Task<string[]> AddRoomAsync(string map, string room)
        {
            _site.WriteProperty(Path.Combine("Maps", map), "Rooms", map + " Kitchen\r\n" + map + " Hall");
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), RoomsPage);
            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            // The map entry that holds this map's kitchen row.
            string entry = Regex.Match(form.Body, "name=\"([^\"]*\\$)ctl\\d+\\$HiddenOrig\" value=\"" + map + " Kitchen\"").Groups[1].Value;
            Assert.NotEqual("", entry);

            await form.PostAsync(new Dictionary<string, string> { [entry + "NewRoomTextBox"] = room, [entry + "HiddenAddNewRoomBtn"] = "" });

            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            return File.ReadAllLines(Path.Combine(_site.DataRoot, "Maps", map, "Rooms.txt"));
        }

        [Fact]
        public async Task ANewRoomIsAddedToTheMap()
        {
            string[] rooms = await AddRoomAsync("Downstairs", "Pantry");

            Assert.Contains("Pantry", rooms);
        }

        [Fact]
        public async Task ARoomTheMapHasAlreadyIsNotAddedAgain()
        {
            string[] rooms = await AddRoomAsync("Loft", "loft kitchen");

            Assert.DoesNotContain("loft kitchen", rooms);
        }
    }
}
