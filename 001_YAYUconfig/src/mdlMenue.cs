/*
 * Adds or removes an Explorer context-menu verb for a file extension by editing
 * HKEY_CLASSES_ROOT\<extension>\Shell\<text>\command. Both methods report success as a boolean and
 * turn every exception into false instead of throwing.
 */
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
                // CreateSubKey also opens keys that already exist, so calling this again with the
                // same extension and text overwrites the earlier command.
                Microsoft.Win32.RegistryKey ExtensionKey = Registry.ClassesRoot.CreateSubKey(extension);
                Microsoft.Win32.RegistryKey ShellKey = ExtensionKey.CreateSubKey("Shell");
                Microsoft.Win32.RegistryKey VerbKey = ShellKey.CreateSubKey(text);
                Microsoft.Win32.RegistryKey CommandKey = VerbKey.CreateSubKey("command");
                // The empty value name addresses the key's default value, which holds the command
                // line Explorer runs.
                CommandKey.SetValue("", command);
                CommandKey.Close();
                VerbKey.Close();
                ShellKey.Close();
                ExtensionKey.Close();
                result = true;
            } catch (System.Exception) {
                result = false;
            }
            return result;
        }
        public static bool RemoveFromExplorerContextMenu(string extension, string text) {
            bool result;
            Microsoft.Win32.RegistryKey ExtensionKey = null;
            Microsoft.Win32.RegistryKey ShellKey = null;
            try {
                ExtensionKey = Registry.ClassesRoot.OpenSubKey(extension, true);
                // If the extension key is absent, OpenSubKey returns null and this line throws,
                // which becomes false. A missing verb likewise makes DeleteSubKeyTree throw.
                ShellKey = ExtensionKey.OpenSubKey("Shell", true);
                ShellKey.DeleteSubKeyTree(text);
                result = true;
            } catch (System.Exception) {
                result = false;
            } finally {
                ShellKey?.Close();
                ExtensionKey?.Close();
            }
            return result;
        }
    }
}
