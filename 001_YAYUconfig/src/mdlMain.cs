using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace YAYU.config {
    [StandardModule]
    internal sealed class mdlMain {
        [STAThread]
        public static void Main() {
            // SaveSettings writes into this folder but never creates it; an existing one stays.
            System.IO.Directory.CreateDirectory(System.Environment.GetEnvironmentVariable("APPDATA") + "\\YAYU");
            Application.EnableVisualStyles();
            Application.Run(My.MyProject.Forms.formMain);
        }
    }
}
