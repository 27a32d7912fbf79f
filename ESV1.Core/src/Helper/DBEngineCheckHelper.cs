/*
 * Checks whether an Access database engine is installed by walking the product keys under
 * HKLM\SOFTWARE\Classes\Installer\Products and looking for a ProductName value that contains
 * "Access database engine"; that text match is case-sensitive. A missing root key yields false,
 * and nothing is caught, so registry errors reach the caller.
 */
namespace ESV1.Core.Helper
{
    using Microsoft.Win32;

    public static class DBEngineCheckHelper
    {
        /// <summary>
        /// Zur Prüfung ob die AccessDatenbankEngine installiert ist
        /// </summary>
        public static bool CheckForAccessDBEngine()
        {
            var productName = string.Empty;
            var dbEngineInstalled = false;
            using (var keyLocal = Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Classes\Installer\Products"))
            if (keyLocal != null)
            {
                foreach (var item in keyLocal.GetSubKeyNames())
                {
                    using (var currentKey = keyLocal.OpenSubKey(item))
                    {
                        foreach (var key in currentKey.GetValueNames())
                        {
                            if (key.ToUpper() == "PRODUCTNAME")
                            {
                                // The value name is matched case-insensitively above and read back
                                // in upper case, which works because registry value names ignore
                                // case.
                                productName = (string)currentKey.GetValue(key.ToUpper());
                                if (productName.Contains("Access database engine"))
                                {
                                    dbEngineInstalled = true;
                                }
                            }
                        }
                    }
                }
            }

            return dbEngineInstalled;
        }
    }
}
