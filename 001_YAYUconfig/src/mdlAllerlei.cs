/*
 * Persists the main form's text box and two check box states as three CRLF-separated lines in a
 * file under the user's APPDATA folder. SaveSettings writes the values in the same order that
 * LoadSettings reads them back, so changing one layout means changing the other.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace YAYU.config {
    [StandardModule]
    internal sealed class mdlAllerlei {
        public static string StgFilePath = System.Environment.GetEnvironmentVariable("APPDATA") + "\\YAYU\\Einstellungen.stg";
        public static void LoadSettings() {
            try {
                string[] arrSettings;
                System.IO.FileStream SettingsStream = new System.IO.FileStream(mdlAllerlei.StgFilePath, System.IO.FileMode.Open);
                System.IO.StreamReader MyReader = new System.IO.StreamReader(SettingsStream);
                // Splitting on CRLF matches the separator SaveSettings writes. A file with fewer
                // than three lines fills the controls it reaches and then throws IndexOutOfRange,
                // which the empty catch swallows, so the remaining controls keep their current
                // state.
                arrSettings = Strings.Split(MyReader.ReadToEnd(), "\r\n", -1, CompareMethod.Binary);
                MyReader.Close();
                My.MyProject.Forms.formMain.TextBox1.Text = arrSettings[0];
                My.MyProject.Forms.formMain.CheckBox1.CheckState = (CheckState)Conversions.ToInteger(arrSettings[1]);
                My.MyProject.Forms.formMain.CheckBox2.CheckState = (CheckState)Conversions.ToInteger(arrSettings[2]);
            } catch (System.Exception) {
            }
        }
        public static void SaveSettings() {
            try {
                System.IO.FileStream Stream = new System.IO.FileStream(mdlAllerlei.StgFilePath, System.IO.FileMode.Create);
                System.IO.StreamWriter Writer = new System.IO.StreamWriter(Stream);
                Writer.Write(My.MyProject.Forms.formMain.TextBox1.Text + "\r\n" + Conversions.ToString((int)My.MyProject.Forms.formMain.CheckBox1.CheckState) + "\r\n" + Conversions.ToString((int)My.MyProject.Forms.formMain.CheckBox2.CheckState));
                Writer.Close();
            } catch (System.Exception) {
                // Unlike loading, a failed save is reported to the user.
                Interaction.MsgBox("Fehler beim Speichern", MsgBoxStyle.OkOnly, null);
            }
        }
    }
}
