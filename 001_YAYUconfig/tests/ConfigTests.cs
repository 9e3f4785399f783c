/*
 * xUnit tests for the settings file round trip through the form and for the context-menu registry
 * entry; each test points mdlAllerlei.StgFilePath at a new random temp folder.
 */
using Microsoft.Win32;
using System.IO;
using System.Windows.Forms;
using Xunit;

namespace YAYU.config.Tests {
    public class ConfigTests {
        /// <summary>
        /// xUnit creates a new instance for every test, so no test reads another's settings file.
        /// </summary>
        public ConfigTests() {
            string dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            Directory.CreateDirectory(dir);
            mdlAllerlei.StgFilePath = Path.Combine(dir, "Einstellungen.stg");
        }

        [Fact]
        public void SavedSettingsAreLoadedIntoANewWindow() {
            formMain form = My.MyProject.Forms.formMain;
            form.TextBox1.Text = "http://127.0.0.1:8080/";
            form.CheckBox1.CheckState = CheckState.Checked;
            mdlAllerlei.SaveSettings();
            // Disposing makes the next My.Forms access build a new form, so the later asserts
            // prove the values came from the file.
            form.Dispose();
            // Expected format: URL, then 1 for checked and 0 for unchecked, lines joined by CRLF
            // with no trailing newline.
            Assert.Equal("http://127.0.0.1:8080/\r\n1\r\n0", File.ReadAllText(mdlAllerlei.StgFilePath));

            formMain loaded = My.MyProject.Forms.formMain;
            Assert.NotSame(form, loaded);
            // Showing raises Load, which fills the fields.
            loaded.Show();
            Assert.Equal("http://127.0.0.1:8080/", loaded.TextBox1.Text);
            Assert.Equal(CheckState.Checked, loaded.CheckBox1.CheckState);
            Assert.Equal(CheckState.Unchecked, loaded.CheckBox2.CheckState);
            loaded.Close();
        }

        [Fact]
        public void AShortSettingsFileFillsWhatItHas() {
            File.WriteAllText(mdlAllerlei.StgFilePath, "http://host/\r\n1");
            // The file has no third line, so CheckBox2 must keep this preset value.
            My.MyProject.Forms.formMain.CheckBox2.CheckState = CheckState.Checked;
            mdlAllerlei.LoadSettings();
            Assert.Equal("http://host/", My.MyProject.Forms.formMain.TextBox1.Text);
            Assert.Equal(CheckState.Checked, My.MyProject.Forms.formMain.CheckBox1.CheckState);
            Assert.Equal(CheckState.Checked, My.MyProject.Forms.formMain.CheckBox2.CheckState);
            My.MyProject.Forms.formMain.Dispose();
        }

        [Fact]
        public void TheContextMenuEntryIsAddedAndRemoved() {
            Assert.True(mdlMenue.AddToExplorerContextMenu("*", "YAYU Test", "\"/opt/YAYUnet.exe\" %1"));
            using (RegistryKey key = Registry.ClassesRoot.OpenSubKey("*\\Shell\\YAYU Test\\command")) {
                Assert.Equal("\"/opt/YAYUnet.exe\" %1", key.GetValue(""));
            }
            Assert.True(mdlMenue.RemoveFromExplorerContextMenu("*", "YAYU Test"));
            Assert.Null(Registry.ClassesRoot.OpenSubKey("*\\Shell\\YAYU Test"));
            // A second removal and a file type lacking the entry both return false.
            Assert.False(mdlMenue.RemoveFromExplorerContextMenu("*", "YAYU Test"));
            Assert.False(mdlMenue.RemoveFromExplorerContextMenu(".yayu-none", "YAYU Test"));
        }
    }
}
