using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using Xunit;

namespace ChallengerNET.Tests
{
    /// <summary>
    /// The built site, served on a free loopback port by ChallengerNET/start-site.sh from a copy
    /// of the site folder whose web.config points at a copy of the sample data root (with a copy of
    /// the sample templates beside it, where the site reads them); stopped at the end.
    /// </summary>
    public sealed class SiteFixture : IDisposable
    {
        private readonly string _repo;
        private readonly string _runDir;

        public string Url { get; }
        public string DataRoot { get; }
        public string SiteDir { get; }

        public SiteFixture()
        {
            _repo = FindRepo();
            string work = Path.Combine(Path.GetTempPath(), "challengernet-tests-" + Guid.NewGuid().ToString("N"));
            string site = Path.Combine(work, "site");
            SiteDir = site;
            DataRoot = Path.Combine(work, "HouseBase");
            Copy(Path.Combine(_repo, "ChallengerNET", "bin", "Debug", "net48", "site"), site);
            Copy(Path.Combine(_repo, "SampleData", "HouseBase"), DataRoot);
            Copy(Path.Combine(_repo, "SampleData", "Templates"), Path.Combine(work, "Templates"));
            string config = Path.Combine(site, "web.config");
            File.WriteAllText(config, Regex.Replace(File.ReadAllText(config), "key=\"HouseBasePath\" value=\"[^\"]*\"", "key=\"HouseBasePath\" value=\"" + DataRoot + "\""));

            string output = Run("start-site.sh", string.Empty, site);
            Url = Regex.Match(output, "URL: (\\S+)").Groups[1].Value;
            _runDir = Regex.Match(output, "RUN_DIR: (\\S+)").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(Url), output);
        }

        /// <summary>
        /// A client that keeps the session cookie and does not follow redirects.
        /// </summary>
        public HttpClient NewClient()
        {
            var handler = new HttpClientHandler { AllowAutoRedirect = false, CookieContainer = new CookieContainer() };
            return new HttpClient(handler) { BaseAddress = new Uri(Url), Timeout = TimeSpan.FromMinutes(3) };
        }

        public void WriteProperty(string node, string name, string value)
        {
            string folder = Path.Combine(DataRoot, node);
            Directory.CreateDirectory(folder);
            File.WriteAllText(Path.Combine(folder, name + ".txt"), value);
        }

        /// <summary>
        /// A property of the data root as the site wrote it, without its byte-order mark and the
        /// spaces and line ends around it.
        /// </summary>
        public string ReadProperty(string node, string name)
        {
            return File.ReadAllText(Path.Combine(DataRoot, node, name + ".txt")).Trim('\uFEFF', ' ', '\r', '\n');
        }

        public void DeleteProperty(string node, string name)
        {
            File.Delete(Path.Combine(DataRoot, node, name + ".txt"));
        }

        public void Dispose()
        {
            Run("stop-site.sh", _runDir, null);
        }

        private string Run(string script, string args, string siteDir)
        {
            var info = new ProcessStartInfo("bash", Path.Combine(_repo, "ChallengerNET", script) + " " + args)
            {
                UseShellExecute = false,
                RedirectStandardOutput = true,
                RedirectStandardError = true,
            };
            if (siteDir != null)
            {
                info.EnvironmentVariables["SITE_DIR"] = siteDir;
            }
            using (Process process = Process.Start(info))
            {
                string output = process.StandardOutput.ReadToEnd() + process.StandardError.ReadToEnd();
                process.WaitForExit();
                return output;
            }
        }

        private static string FindRepo()
        {
            string dir = AppDomain.CurrentDomain.BaseDirectory;
            while (dir != null && !File.Exists(Path.Combine(dir, "ChallengerNET", "start-site.sh")))
            {
                dir = Path.GetDirectoryName(dir);
            }
            return dir;
        }

        private static void Copy(string from, string to)
        {
            Directory.CreateDirectory(to);
            foreach (string file in Directory.GetFiles(from, "*", SearchOption.AllDirectories))
            {
                string target = Path.Combine(to, file.Substring(from.Length + 1));
                Directory.CreateDirectory(Path.GetDirectoryName(target));
                File.Copy(file, target, true);
            }
        }
    }

    [CollectionDefinition("Site")]
    public class SiteCollection : ICollectionFixture<SiteFixture>
    {
    }
}
