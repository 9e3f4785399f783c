/*
 * Settings window: loading it fills the fields from the settings file, Speichern writes them back,
 * and the two lower buttons add or remove an Explorer context-menu entry for every file type, with
 * a German message box reporting the result.
 */
using Microsoft.VisualBasic;
using System;
using System.Windows.Forms;

namespace YAYU.config {
    public partial class formMain : Form {
        /// <summary>
        /// Serves both as the visible menu label and as the registry key name, so adding and
        /// removing must use this same string.
        /// </summary>
        private const string MenuText = "Mit YAYU.net hochladen";

        public formMain() {
            InitializeComponent();
        }
        private void formMain_Load(object sender, EventArgs e) {
            mdlAllerlei.LoadSettings();
        }
        private void btnSave_Click(object sender, EventArgs e) {
            mdlAllerlei.SaveSettings();
        }
        private void btnAddMenu_Click(object sender, EventArgs e) {
            // FormUpload takes the whole command line, without its quotes, as the path.
            string command = "\"" + Application.StartupPath + "\\YAYUnet.exe\" %1";
            // "*" targets every file type. Explorer replaces %1 with the clicked file's path, and
            // the quotes keep an install path with spaces as one argument.
            if (mdlMenue.AddToExplorerContextMenu("*", MenuText, command)) {
                Interaction.MsgBox("Der Eintrag wurde dem Kontextmenü hinzugefügt.", MsgBoxStyle.Information, "YAYU.config");
            } else {
                Interaction.MsgBox("Der Eintrag konnte nicht hinzugefügt werden.", MsgBoxStyle.Critical, "YAYU.config");
            }
        }
        private void btnRemoveMenu_Click(object sender, EventArgs e) {
            if (mdlMenue.RemoveFromExplorerContextMenu("*", MenuText)) {
                Interaction.MsgBox("Der Eintrag wurde aus dem Kontextmenü entfernt.", MsgBoxStyle.Information, "YAYU.config");
            } else {
                Interaction.MsgBox("Der Eintrag konnte nicht entfernt werden.", MsgBoxStyle.Critical, "YAYU.config");
            }
        }
    }
}
