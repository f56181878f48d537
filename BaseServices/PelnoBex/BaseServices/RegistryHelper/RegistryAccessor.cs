using System;
using System.Security.Principal;
using Microsoft.Win32;

namespace PelnoBex.BaseServices.RegistryHelper
{
    /// <summary>
    /// Reads the machine-wide settings. A value path is the key's path under HKEY_LOCAL_MACHINE
    /// followed by a backslash and the value's name.
    /// </summary>
    public static class RegistryAccessor
    {
        /// <summary>
        /// True when the process runs with administrator rights.
        /// </summary>
        public static bool IsEscalated()
        {
            try
            {
                return new WindowsPrincipal(WindowsIdentity.GetCurrent()).IsInRole(WindowsBuiltInRole.Administrator);
            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>
        /// The value, or "" when the key or the value is missing.
        /// </summary>
        public static string GetLocalMachineStringValue(string valuePath)
        {
            return GetLocalMachineStringValueWithDefault(valuePath, "");
        }

        public static string GetLocalMachineStringValueWithDefault(string valuePath, string defaultValue)
        {
            int split = valuePath.LastIndexOf('\\');
            using (RegistryKey key = Registry.LocalMachine.OpenSubKey(valuePath.Substring(0, Math.Max(split, 0))))
            {
                object value = key == null ? null : key.GetValue(valuePath.Substring(split + 1));
                return value == null ? defaultValue : value.ToString();
            }
        }
    }
}
