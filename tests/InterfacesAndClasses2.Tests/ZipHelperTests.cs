using System;
using System.IO;
using InterfacesAndClasses2;
using Xunit;

namespace InterfacesAndClasses2.Tests
{
    public class ZipHelperTests : IDisposable
    {
        private readonly string _root = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());

        public ZipHelperTests()
        {
            Directory.CreateDirectory(Path.Combine(_root, "InfoApp", "Programs"));
            File.WriteAllText(Path.Combine(_root, "InfoApp", "haus.xml"), "<haus/>");
            File.WriteAllText(Path.Combine(_root, "InfoApp", "Programs", "a.config"), "a");
        }

        public void Dispose()
        {
            Directory.Delete(_root, true);
        }

        [Fact]
        public void ZippedFolderUnzipsAsThatFolderAndTheZipIsDeleted()
        {
            // A relative zip name lands beside the folder (CSVImport zips a backup folder, then
            // deletes the folder).
            ZipHelper.ZipFiles(Path.Combine(_root, "InfoApp"), "InfoApp.zip", null);
            string zip = Path.Combine(_root, "InfoApp.zip");
            Assert.True(File.Exists(zip));

            // NewInfoPanel unzips into the zip's folder and takes the first subfolder as the app.
            string target = Path.Combine(_root, "unpacked");
            Directory.CreateDirectory(target);
            ZipHelper.UnZipFiles(zip, target, null, true, false);

            Assert.Equal(new[] { Path.Combine(target, "InfoApp") }, Directory.GetDirectories(target));
            Assert.Equal("<haus/>", File.ReadAllText(Path.Combine(target, "InfoApp", "haus.xml")));
            Assert.Equal("a", File.ReadAllText(Path.Combine(target, "InfoApp", "Programs", "a.config")));
            Assert.False(File.Exists(zip));
        }

        [Fact]
        public void UnzipKeepsFilesThatAreAlreadyThere()
        {
            string zip = Path.Combine(_root, "app.zip");
            ZipHelper.ZipFiles(Path.Combine(_root, "InfoApp"), zip, string.Empty);
            File.WriteAllText(Path.Combine(_root, "InfoApp", "haus.xml"), "changed");

            ZipHelper.UnZipFiles(zip, _root, string.Empty, false);

            Assert.Equal("changed", File.ReadAllText(Path.Combine(_root, "InfoApp", "haus.xml")));
            Assert.True(File.Exists(zip));
        }
    }
}
