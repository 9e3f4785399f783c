using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace YAYU.config {
    [StandardModule]
    internal sealed class mdlMain {
        [STAThread]
        public static void Main() {
            // SaveSettings writes into this folder but never creates it.
            string StgFolder = System.Environment.GetEnvironmentVariable("APPDATA") + "\\YAYU";
            if (!System.IO.Directory.Exists(StgFolder)) {
                System.IO.Directory.CreateDirectory(StgFolder);
            }
            Application.EnableVisualStyles();
            Application.Run(My.MyProject.Forms.formMain);
        }
    }
}
