// Stand-in for BQConvert100.exe, the separate converter of databases of older versions, which is not part of this source:
// it converts nothing and says so through the registry value the program reads once it exits.
using System;
using Microsoft.Win32;

namespace BQConvert100
{
    internal static class Program
    {
        private static int Main()
        {
            Console.WriteLine("This database could not be converted: no converter is installed.");
            using (RegistryKey key = Registry.CurrentUser.CreateSubKey(@"SOFTWARE\BRINOMEX\BQ100"))
            {
                key.SetValue("ConversionResult", "Failed");
            }
            return 1;
        }
    }
}
