using System;
using Microsoft.Win32;

namespace RegistrationLib.Tests
{
    /// <summary>
    /// Saves the program's registry key as a test found it and puts it back afterwards, so a test
    /// may store a status string or proxy settings of its own.
    /// </summary>
    public sealed class RegistryState : IDisposable
    {
        public const string KeyPath = "Software\\Gardetro Est S.p.A.";
        private readonly bool existed;
        private readonly System.Collections.Generic.Dictionary<string, object> values = new System.Collections.Generic.Dictionary<string, object>();

        public RegistryState()
        {
            using (RegistryKey rk = Registry.CurrentUser.OpenSubKey(KeyPath))
            {
                existed = rk != null;
                if (existed)
                    foreach (string name in rk.GetValueNames())
                        values[name] = rk.GetValue(name);
            }
            Registry.CurrentUser.DeleteSubKeyTree(KeyPath, false);
            Registry.CurrentUser.CreateSubKey(KeyPath).Close();
        }

        public void Set(string name, string value)
        {
            using (RegistryKey rk = Registry.CurrentUser.OpenSubKey(KeyPath, true))
                rk.SetValue(name, value);
        }

        public void Dispose()
        {
            Registry.CurrentUser.DeleteSubKeyTree(KeyPath, false);
            if (!existed)
                return;
            using (RegistryKey rk = Registry.CurrentUser.CreateSubKey(KeyPath))
                foreach (var pair in values)
                    rk.SetValue(pair.Key, pair.Value);
        }
    }
}
