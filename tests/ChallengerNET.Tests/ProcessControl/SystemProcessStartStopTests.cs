using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.Devices;
using Xunit;

namespace ChallengerNET.Tests.ProcessControl
{
    /// <summary>
    /// The system processes page (019) starts and stops a row's program (081's row, 139's start/stop button,
    /// LogicWindowsService) on a program started here.
    /// </summary>
    [Collection("Site")]
    public class SystemProcessStartStopTests
    {
        private const string Node = "System/ProcessControl/_Main/SleepProgram";
        private const string Url = "Panels/Computer/Assistants/ProcessControl/ProcessControl.aspx";
        private const string ProcessName = "sleepprogram";
        private readonly SiteFixture _site;

        public SystemProcessStartStopTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheRowsButtonStartsTheProgramAndThenStopsIt()
        {
            // The program: a copy of sleep, started by a script of the same name as the entry's ExeFile.
            string folder = Path.Combine(Path.GetDirectoryName(_site.DataRoot), "sleepprogram");
            Directory.CreateDirectory(folder);
            File.Copy("/bin/sleep", Path.Combine(folder, ProcessName), true);
            string script = Path.Combine(folder, ProcessName + ".sh");
            File.WriteAllText(script, "#!/bin/sh\nexec \"$(dirname \"$0\")/" + ProcessName + "\" 300\n");
            Process.Start("chmod", "+x " + script + " " + Path.Combine(folder, ProcessName)).WaitForExit();
            _site.WriteProperty(Node, "Description", "Sleep program");
            _site.WriteProperty(Node, "ExeFile", script);
            try
            {
                HttpClient client = _site.NewClient();
                await Click(client);
                // The script takes a moment to become the program.
                for (int wait = 0; wait < 200 && Running().Count == 0; wait++)
                {
                    await Task.Delay(100);
                }
                Assert.Single(Running());
                Assert.Equal("True", ConfigRead("Started"), true);

                await Click(client);
                Assert.Empty(Running());
                Assert.Equal("False", ConfigRead("Started"), true);
            }
            finally
            {
                foreach (Process process in Running())
                {
                    process.Kill();
                }
            }
        }

        private async Task Click(HttpClient client)
        {
            string page = await Form.Open(client, Url);
            Dictionary<string, string> form = Form.Fields(page);
            string row = page.Substring(page.IndexOf("Sleep program"));
            Form.Click(form, Regex.Match(row, "name=\"([^\"]*AppStartStop\\$StartStop\\$ImageButton)\"").Groups[1].Value);
            HttpResponseMessage response = await Form.Post(client, Url, form);
            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
        }

        private string ConfigRead(string name)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, Node, name + ".txt")).Trim('\uFEFF', ' ', '\r', '\n');
        }

        private static List<Process> Running()
        {
            var running = new List<Process>();
            foreach (Process process in Process.GetProcessesByName(ProcessName))
            {
                // A stopped program its parent hasn't reaped yet still stands in the list.
                if (!File.ReadAllText("/proc/" + process.Id + "/stat").Contains(") Z "))
                {
                    running.Add(process);
                }
            }
            return running;
        }
    }
}
