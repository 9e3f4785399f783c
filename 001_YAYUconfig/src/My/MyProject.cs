namespace YAYU.config.My {
    internal static class MyProject {
        /// <summary>
        /// The default form instances, as Visual Basic's My.Forms gives them.
        /// </summary>
        internal static class Forms {
            private static YAYU.config.formMain m_formMain;
            public static YAYU.config.formMain formMain {
                get {
                    if (m_formMain == null || m_formMain.IsDisposed) {
                        m_formMain = new YAYU.config.formMain();
                    }
                    return m_formMain;
                }
            }
        }
    }
}
