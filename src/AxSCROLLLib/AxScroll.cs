/*
 * Wraps a COM scrolling-text control as a Windows Forms control built on AxHost. AxHost creates
 * the COM object from the class id passed by the constructor, and AttachInterfaces then casts it
 * to _DScroll and stores it in ocx. Every property and method forwards to ocx and throws
 * InvalidActiveXStateException while ocx is still null. CreateSink connects an
 * AxScrollEventMulticaster to the control's _DScrollEvents connection point and keeps the cookie,
 * and DetachSink uses that cookie to disconnect. All three lifecycle overrides discard any
 * exception they hit.
 */
#pragma warning disable 1591

namespace AxSCROLLLib {
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;
    using System.Runtime.InteropServices;
    
    
    [DesignTimeVisible(true)]
    [ClsidAttribute("{c15cf6f7-5e6b-11d6-accb-003005058cde}")]
    public class AxScroll : AxHost {
        // OLE Server object
        private SCROLLLib._DScroll ocx;
        
        /// <summary>
        /// The sink object handed to the COM connection point in CreateSink. It holds a reference
        /// back to this control.
        /// </summary>
        private AxScrollEventMulticaster eventMulticaster;
        
        // You can use this cookie to connect & disconnect the OLE server from the container.
        private AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// The class id string is the ClsidAttribute value without braces. AxHost uses it to create
        /// the COM object. Registering AboutBox lets AxHost's about-box command reach the control's
        /// own dialog.
        /// </summary>
        public AxScroll() : 
                base("c15cf6f7-5e6b-11d6-accb-003005058cde") {
            SetAboutBoxDelegate(new AxHost.AboutBoxDelegate(this.AboutBox));
        }

        /// <summary>
        /// The DispId values 1 through 8 are the dispatch ids of the COM properties. Hidden keeps
        /// the Windows Forms designer from writing these values into generated code.
        /// </summary>
        [DispId(1)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string ScrollText {
            // Each accessor follows the same pattern: it rejects a detached control, then reads or
            // writes the COM property directly, with no caching on this side.
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ScrollText", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ScrollText;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("ScrollText", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ScrollText = value;
            }
        }

        /// <summary>
        /// The color is an int that is passed through unchanged. No conversion to or from
        /// System.Drawing.Color happens here.
        /// </summary>
        [DispId(2)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int TextColor {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TextColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TextColor;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("TextColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TextColor = value;
            }
        }

        [DispId(3)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string FontName {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontName", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontName;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontName", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontName = value;
            }
        }

        /// <summary>
        /// No range check is made on this side, so any int, including zero or a negative value,
        /// goes straight to the COM control.
        /// </summary>
        [DispId(4)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int Speed {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Speed", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Speed;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("Speed", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Speed = value;
            }
        }

        [DispId(5)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int FontSize {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FontSize;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("FontSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FontSize = value;
            }
        }

        [DispId(6)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int UpdateFrequency {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("UpdateFrequency", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UpdateFrequency;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("UpdateFrequency", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UpdateFrequency = value;
            }
        }

        [DispId(7)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool CenterText {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CenterText", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CenterText;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("CenterText", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CenterText = value;
            }
        }

        /// <summary>
        /// The attribute order differs from the other properties, but the behavior is the same.
        /// </summary>
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [DispId(8)]
        public virtual int BackgroundColor {
            get {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BackgroundColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BackgroundColor;
            }
            set {
                if ((this.ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("BackgroundColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BackgroundColor = value;
            }
        }
        
        /// <summary>
        /// Start and Stop forward straight to the COM control. Calling either one before
        /// AttachInterfaces has set ocx throws.
        /// </summary>
        public virtual void Start() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Start", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Start();
        }
        
        public virtual void Stop() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Stop", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Stop();
        }
        
        /// <summary>
        /// The string, including null or empty, is handed to the COM method as it is.
        /// </summary>
        public virtual void AddText(string text) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AddText", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AddText(text);
        }
        
        /// <summary>
        /// The int is forwarded unchanged. How its value is read is up to the COM control.
        /// </summary>
        public virtual void SetCyclic(int cyclic) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("SetCyclic", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetCyclic(cyclic);
        }
        
        /// <summary>
        /// This method is also reached through the delegate registered in the constructor, so it
        /// throws there too if ocx was never attached.
        /// </summary>
        public virtual void AboutBox() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }
        
        /// <summary>
        /// This relies on AttachInterfaces having already set ocx. If building the cookie fails,
        /// the exception is discarded, cookie stays null, and no events are connected.
        /// </summary>
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxScrollEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(SCROLLLib._DScrollEvents));
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// When CreateSink failed, cookie is null, so Disconnect raises a NullReferenceException
        /// that the catch discards. Teardown therefore goes on either way.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// If the object from GetOcx does not implement _DScroll, the cast throws and the exception
        /// is discarded. ocx then stays null, so every forwarding member throws
        /// InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((SCROLLLib._DScroll)(this.GetOcx()));
            }
            catch (System.Exception ) {
            }
        }
    }
    
    /// <summary>
    /// ClassInterfaceType.None means no class interface is generated, so COM sees this object only
    /// through _DScrollEvents. It stores its parent and declares nothing beyond its constructor.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxScrollEventMulticaster : SCROLLLib._DScrollEvents {
        
        /// <summary>
        /// The AxScroll that created this sink in CreateSink.
        /// </summary>
        private AxScroll parent;
        
        public AxScrollEventMulticaster(AxScroll parent) {
            this.parent = parent;
        }
    }
}
