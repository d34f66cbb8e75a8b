namespace FIMAN.Properties {
    
    
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0")]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    internal class Resources {
        
        private static global::System.Resources.ResourceManager resourceMan;

        
        private static global::System.Globalization.CultureInfo resourceCulture;
        
        [global::System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")]
        internal Resources() {
        }

        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        internal static global::System.Resources.ResourceManager ResourceManager {
            get {
                if (object.ReferenceEquals(resourceMan, null)) {
                    global::System.Resources.ResourceManager temp = new global::System.Resources.ResourceManager("FIMAN.Properties.Resources", typeof(Resources).Assembly);
                    resourceMan = temp;
                }
                return resourceMan;
            }
        }

        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        internal static global::System.Globalization.CultureInfo Culture {
            get {
                return resourceCulture;
            }
            set {
                resourceCulture = value;
            }
        }
        
        internal static global::System.Drawing.Bitmap btnAbbrechen48 {
            get {
                object obj = ResourceManager.GetObject("btnAbbrechen48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnAcrobat48 {
            get {
                object obj = ResourceManager.GetObject("btnAcrobat48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnAendern48 {
            get {
                object obj = ResourceManager.GetObject("btnAendern48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnAssistent48 {
            get {
                object obj = ResourceManager.GetObject("btnAssistent48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnBericht48 {
            get {
                object obj = ResourceManager.GetObject("btnBericht48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnDVDBox {
            get {
                object obj = ResourceManager.GetObject("btnDVDBox", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnEditieren48 {
            get {
                object obj = ResourceManager.GetObject("btnEditieren48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnEinstellungen48 {
            get {
                object obj = ResourceManager.GetObject("btnEinstellungen48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnHilfe48 {
            get {
                object obj = ResourceManager.GetObject("btnHilfe48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnHinzufuegen48 {
            get {
                object obj = ResourceManager.GetObject("btnHinzufuegen48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnKalender48 {
            get {
                object obj = ResourceManager.GetObject("btnKalender48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnLoeschen48 {
            get {
                object obj = ResourceManager.GetObject("btnLoeschen48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnNeu48 {
            get {
                object obj = ResourceManager.GetObject("btnNeu48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnNotizen48 {
            get {
                object obj = ResourceManager.GetObject("btnNotizen48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnRefresh48 {
            get {
                object obj = ResourceManager.GetObject("btnRefresh48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnSecurity48 {
            get {
                object obj = ResourceManager.GetObject("btnSecurity48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnServer48 {
            get {
                object obj = ResourceManager.GetObject("btnServer48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnSpeichern48 {
            get {
                object obj = ResourceManager.GetObject("btnSpeichern48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnStammdaten {
            get {
                object obj = ResourceManager.GetObject("btnStammdaten", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnTabelle48 {
            get {
                object obj = ResourceManager.GetObject("btnTabelle48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnVisitenkarte48 {
            get {
                object obj = ResourceManager.GetObject("btnVisitenkarte48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap btnZurueck48 {
            get {
                object obj = ResourceManager.GetObject("btnZurueck48", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap grVista_PC_Monitor {
            get {
                object obj = ResourceManager.GetObject("grVista_PC_Monitor", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap i_mail3 {
            get {
                object obj = ResourceManager.GetObject("i_mail3", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap Vista_Anlegen2 {
            get {
                object obj = ResourceManager.GetObject("Vista_Anlegen2", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap Vista_Film {
            get {
                object obj = ResourceManager.GetObject("Vista_Film", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap Vista_hoch_runter {
            get {
                object obj = ResourceManager.GetObject("Vista_hoch_runter", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap Vista_links {
            get {
                object obj = ResourceManager.GetObject("Vista_links", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap Vista_Oeffnen2 {
            get {
                object obj = ResourceManager.GetObject("Vista_Oeffnen2", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
        
        internal static global::System.Drawing.Bitmap Vista_rechts {
            get {
                object obj = ResourceManager.GetObject("Vista_rechts", resourceCulture);
                return ((global::System.Drawing.Bitmap)(obj));
            }
        }
    }
}
