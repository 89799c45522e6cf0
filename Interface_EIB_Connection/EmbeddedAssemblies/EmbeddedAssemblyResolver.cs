/*
 * Loads assemblies stored as manifest resources of this assembly when normal binding cannot find
 * them. Initialize creates one resolver, and its constructor hooks the current AppDomain's
 * AssemblyResolve event, whose delegate keeps the instance alive. For each request, the handler
 * derives a resource name from the requested simple name, loads those bytes as an Assembly, caches
 * it by simple name and returns it. It returns null when nothing matches.
 */
namespace EmbeddedAssemblies {
    using System;
    using System.Runtime.CompilerServices;
    using System.Reflection;
    
    
    internal class EmbeddedAssemblyResolver {
        
        /// <summary>
        /// Cache keyed by simple name, created on the first resolve request. Because the key drops
        /// version and culture, every requested version of a name maps to one entry.
        /// </summary>
        private System.Collections.Hashtable loadedAssemblies;
        
        /// <summary>
        /// Static flag so that repeated calls to Initialize register no second handler.
        /// </summary>
        private static bool initialized;
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        public EmbeddedAssemblyResolver() {
            AppDomain domain = AppDomain.CurrentDomain;
            domain.AssemblyResolve += new ResolveEventHandler(this.OnAssemblyResolve);
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal static void Initialize() {
            if ((initialized == false)) {
                initialized = true;
                new EmbeddedAssemblyResolver();
            }
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        private System.Reflection.Assembly OnAssemblyResolve(object sender, ResolveEventArgs args) {
            if ((this.loadedAssemblies == null)) {
                this.loadedAssemblies = new System.Collections.Hashtable();
            }
            // Hashtable's indexer yields null for an absent key, so this branch runs only when the
            // name is not cached yet.
            if ((this.loadedAssemblies[this.GetSimpleName(args.Name.Trim())] == null)) {
                try {
                    System.Security.Cryptography.RSACryptoServiceProvider.UseMachineKeyStore = true;
                    System.Security.Cryptography.MD5 md5 = new System.Security.Cryptography.MD5CryptoServiceProvider();
                    byte[] nameBytes = System.Text.Encoding.Unicode.GetBytes(this.GetSimpleName(args.Name.Trim()));
                    string resourceName = (StringDecryption.StringDecryptor.Decrypt(2002) 
                                + System.Convert.ToBase64String(md5.ComputeHash(nameBytes)));
                    System.IO.Stream stream = typeof(EmbeddedAssemblyResolver).Assembly.GetManifestResourceStream(resourceName);
                    if ((stream != null)) {
                        try {
                            System.IO.BinaryReader reader = new System.IO.BinaryReader(stream);
                            reader.BaseStream.Position = 0;
                            byte[] array = new byte[stream.Length];
                            reader.Read(array, 0, array.Length);
                            reader.Close();
                            System.Reflection.Assembly loaded = System.Reflection.Assembly.Load(array);
                            // Cached under the loaded assembly's own simple name, which is the key
                            // the lookup below uses. Any exception here or above is swallowed, and
                            // the request falls through to that lookup.
                            this.loadedAssemblies.Add(this.GetSimpleName(loaded.FullName.Trim()), loaded);
                        }
                        catch {
                        }
                    }
                }
                catch {
                }
            }
            string assemblyName = "";
            string hashKey = "";
            System.Reflection.Assembly assembly = null;
            try {
                assemblyName = args.Name.Trim();
                hashKey = this.GetSimpleName(assemblyName);
                if ((this.loadedAssemblies[hashKey] != null)) {
                    assembly = ((System.Reflection.Assembly)(this.loadedAssemblies[hashKey]));
                }
            }
            catch {
            }
            // Returning null tells the runtime this handler could not resolve the name.
            return assembly;
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        private string GetSimpleName(string name) {
            string simpleName = name.Trim();
            int index = simpleName.IndexOf(',');
            if ((index >= 0)) {
                simpleName = simpleName.Substring(0, index);
            }
            return simpleName;
        }
    }
}
