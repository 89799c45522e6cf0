using System;
using System.IO;
using HouseBaseData;

namespace ScriptRunner.Tests
{
    /// <summary>
    /// A data root in a temp folder, deleted afterwards.
    /// </summary>
    public sealed class TempRoot : IDisposable
    {
        public TempRoot()
        {
            Path = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "ScriptRunnerTests_" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(Path);
        }

        public string Path { get; }

        /// <summary>
        /// The node at the given folders under the root, with the given properties written.
        /// </summary>
        public HBNode Node(string relativePath, params string[] properties)
        {
            var node = new HBNode(System.IO.Path.Combine(Path, relativePath));
            node.MakePath();
            for (int i = 0; i + 1 < properties.Length; i += 2)
                node.WriteText(properties[i], properties[i + 1]);
            return node;
        }

        public string Read(string relativePath, string property)
        {
            return new HBNode(System.IO.Path.Combine(Path, relativePath)).ReadText(property);
        }

        public void Dispose()
        {
            try
            {
                Directory.Delete(Path, true);
            }
            catch (IOException)
            {
            }
        }
    }
}
