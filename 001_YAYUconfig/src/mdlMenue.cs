using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using System;

namespace YAYU.config {
    [StandardModule]
    internal sealed class mdlMenue {
        public static bool AddToExplorerContextMenu(string extension, string text, string command) {
            bool result;
            try {
                // Writing under HKEY_CLASSES_ROOT usually needs rights the user may lack; any
                // failure returns false.
                Microsoft.Win32.RegistryKey RegKey = Registry.ClassesRoot.CreateSubKey(extension);
                Microsoft.Win32.RegistryKey RegKey1 = RegKey.CreateSubKey("Shell");
                // The text value is the verb key name and becomes the menu caption; the default
                // value of "command" is the command line Explorer runs.
                Microsoft.Win32.RegistryKey RegKey2 = RegKey1.CreateSubKey(text);
                Microsoft.Win32.RegistryKey RegKey3 = RegKey2.CreateSubKey("command");
                RegKey3.SetValue("", command);
                RegKey3.Close();
                RegKey2.Close();
                RegKey1.Close();
                RegKey.Close();
                result = true;
            } catch (System.Exception ex) {
                ProjectData.SetProjectError(ex);
                result = false;
                ProjectData.ClearProjectError();
            }
            return result;
        }
        public static bool RemoveFromExplorerContextMenu(string extension, string text) {
            bool result;
            Microsoft.Win32.RegistryKey RegKey = null;
            Microsoft.Win32.RegistryKey RegKey1 = null;
            try {
                // OpenSubKey returns null when the key is absent, so a missing extension or Shell
                // key ends in the catch and returns false.
                RegKey = Registry.ClassesRoot.OpenSubKey(extension, true);
                RegKey1 = RegKey.OpenSubKey("Shell", true);
                RegKey1.DeleteSubKeyTree(text);
                result = true;
            } catch (System.Exception ex) {
                ProjectData.SetProjectError(ex);
                result = false;
                ProjectData.ClearProjectError();
            } finally {
                RegKey1?.Close();
                RegKey?.Close();
            }
            return result;
        }
    }
}
