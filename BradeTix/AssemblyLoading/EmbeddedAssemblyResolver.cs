/*
 * Loads assemblies the runtime cannot find from resources embedded in this assembly. Initialize
 * creates one instance, and its constructor subscribes OnAssemblyResolve to the current
 * AppDomain's AssemblyResolve event. For each request, the handler reduces the requested name to
 * its simple name. If that name is not cached, it hashes the name with MD5 over its UTF-16 bytes,
 * Base64-encodes the hash after a prefix, and loads the matching manifest resource from memory.
 * Loaded assemblies are cached in a Hashtable keyed by simple name, and the handler returns the
 * cached entry or null.
 */
using System;
using System.IO;
using System.Security.Cryptography;
using System.Text;
using BradeTix;

namespace AssemblyLoading
{
    internal class EmbeddedAssemblyResolver
    {
        /// <summary>
        /// Keyed by simple name, the text before the first comma. Created on the first resolve
        /// request, so it stays null until then.
        /// </summary>
        private System.Collections.Hashtable loadedAssemblies;

        private static bool initialized = false;

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        static EmbeddedAssemblyResolver()
        {
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public EmbeddedAssemblyResolver()
        {
            AppDomain currentDomain = System.AppDomain.CurrentDomain;
            currentDomain.AssemblyResolve += new ResolveEventHandler(OnAssemblyResolve);
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        internal static void Initialize()
        {
            // Repeated calls subscribe only one handler.
            if (!initialized)
            {
                initialized = true;
                new EmbeddedAssemblyResolver();
            }
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Reflection.Assembly OnAssemblyResolve(object sender, ResolveEventArgs args)
        {
            if (this.loadedAssemblies == null)
            {
                this.loadedAssemblies = new System.Collections.Hashtable();
            }
            // The Hashtable indexer yields null for a missing key. A name whose resource is absent
            // or fails to load is therefore tried again on every request.
            if (this.loadedAssemblies[this.GetShortName(args.Name.Trim())] == null)
            {
                try
                {
                    RSACryptoServiceProvider.UseMachineKeyStore = true;
                    MD5 md5 = new MD5CryptoServiceProvider();
                    byte[] bytes = System.Text.Encoding.Unicode.GetBytes(GetShortName(args.Name.Trim()));
                    string resourceName = StringProtection.StringDecryptor.GetString(4512) + System.Convert.ToBase64String(md5.ComputeHash(bytes));
                    System.IO.Stream manifestResourceStream = typeof(EmbeddedAssemblyResolver).Assembly.GetManifestResourceStream(resourceName);

                    if (manifestResourceStream != null)
                    {
                        try
                        {
                            System.IO.BinaryReader binaryReader = new System.IO.BinaryReader(manifestResourceStream);
                            binaryReader.BaseStream.Position = 0L;
                            byte[] rawAssembly = new byte[manifestResourceStream.Length];
                            binaryReader.Read(rawAssembly, 0, rawAssembly.Length);
                            binaryReader.Close();
                            System.Reflection.Assembly assembly = System.Reflection.Assembly.Load(rawAssembly);
                            // The key comes from the loaded assembly's own FullName. If that
                            // differs from the requested simple name, the lookup below misses and
                            // null is returned.
                            this.loadedAssemblies.Add(GetShortName(assembly.FullName.Trim()), assembly);
                        }
                        catch { }
                    }
                }
                catch (System.Exception)
                {
                }
            }
            string requestedName = "";
            string shortName = "";
            System.Reflection.Assembly result = null;
            try
            {
                requestedName = args.Name.Trim();
                shortName = GetShortName(requestedName);
                if (this.loadedAssemblies[shortName] != null)
                {
                    result = (System.Reflection.Assembly)this.loadedAssemblies[shortName];
                }
            }
            catch { }

            return result;
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private string GetShortName(string name)
        {
            // For example, " Foo.Bar, Version=1.0 " becomes "Foo.Bar". A name without a comma is
            // returned whole, only trimmed.
            string shortName = name.Trim();
            int commaIndex = shortName.IndexOf(',');
            if (commaIndex >= 0)
            {
                shortName = shortName.Substring(0, commaIndex);
            }
            return shortName;
        }
    }
}
