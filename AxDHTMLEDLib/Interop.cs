#pragma warning disable 1591

namespace AxDHTMLEDLib {
    
    
    /// <summary>
    /// Support class for the _DHTMLSafeEvents_ShowContextMenuEvent proxy
    /// </summary>
    public class _DHTMLSafeEvents_ShowContextMenuEvent {
        
        /// <summary>
        /// Horizontal position given to the constructor, stored as is with no range check; the
        /// field is public and writable, so a handler can change it on this object.
        /// </summary>
        public int xPos;
        
        /// <summary>
        /// Vertical position, stored and exposed the same way as xPos.
        /// </summary>
        public int yPos;
        
        /// <summary>
        /// Copies both values unchanged; for example, new _DHTMLSafeEvents_ShowContextMenuEvent(10,
        /// 20) gives xPos 10 and yPos 20.
        /// </summary>
        public _DHTMLSafeEvents_ShowContextMenuEvent(int xPos, int yPos) {
            this.xPos = xPos;
            this.yPos = yPos;
        }
    }
    
    /// <summary>
    /// Support class for the _DHTMLSafeEvents_ContextMenuActionEvent proxy
    /// </summary>
    public class _DHTMLSafeEvents_ContextMenuActionEvent {
        
        /// <summary>
        /// Index passed in when the event object is built; nothing here checks it against the
        /// number of menu items, so negative or out-of-range values are kept as given.
        /// </summary>
        public int itemIndex;
        
        /// <summary>
        /// Stores the index with no validation, so the handler sees exactly what the creator
        /// passed.
        /// </summary>
        public _DHTMLSafeEvents_ContextMenuActionEvent(int itemIndex) {
            this.itemIndex = itemIndex;
        }
    }
    
    /// <summary>
    /// Managed definition for coclass DHTMLSafe.  
    /// </summary>
    [global::System.Windows.Forms.AxHost.ClsidAttribute("{bf3ff9a2-ac03-40a1-ba0f-f31076325aa7}")]
    [global::System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [global::System.ComponentModel.DefaultEventAttribute("DocumentComplete")]
    public class AxDHTMLSafe : global::System.Windows.Forms.AxHost {

        /// <summary>
        /// Typed COM interface of the hosted control. It stays null until AttachInterfaces
        /// succeeds, and every proxy member tests it before use.
        /// </summary>
        private DHTMLEDLib.IDHTMLSafe ocx;
        
        /// <summary>
        /// Receiver for COM events, built in CreateSink with a reference back to this wrapper; it
        /// is kept in a field so that it stays alive while connected.
        /// </summary>
        private AxDHTMLSafeEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Connection made in CreateSink; DetachSink calls Disconnect on it. It stays null if
        /// CreateSink fails before or while building it.
        /// </summary>
        private global::System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// Passes the same class identifier as the ClsidAttribute to AxHost. No COM object exists
        /// when this returns, so ocx is still null and any proxy call made now throws.
        /// </summary>
        public AxDHTMLSafe() : 
                base("bf3ff9a2-ac03-40a1-ba0f-f31076325aa7") {
        }

        #region Property Proxy
        /// <summary>
        /// Read-only access to the control's document object under dispatch id 6. Hidden from
        /// designer serialization and from the property grid, so the designer neither saves nor
        /// shows it.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [global::System.ComponentModel.Browsable(false)]
        public virtual mshtml.IHTMLDocument2 DOM {
            get {
                // Guard shared by every proxy: with no attached control the call fails at once,
                // and the exception names the member and the access kind (here PropertyGet) so the
                // caller can tell which access came too early.
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("DOM", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returns whatever the control returns, with no caching here, so each read crosses
                // into COM again.
                return this.ocx.DOM;
            }
        }

        /// <summary>
        /// HTML text of the current document, read and written through the control. Hidden from
        /// designer serialization so the designer never writes markup into generated code, but
        /// unlike DOM it stays browsable.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(17)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string DocumentHTML {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("DocumentHTML", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DocumentHTML;
            }
            set {
                // The setter uses the PropertySet kind, so the exception tells a failed write
                // apart from a failed read of the same property.
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("DocumentHTML", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The value, including null, goes to the control unchanged; any parsing or
                // rejection happens inside the control.
                this.ocx.DocumentHTML = value;
            }
        }

        /// <summary>
        /// Boolean flag forwarded to the control under dispatch id 7; this wrapper keeps no copy,
        /// so reading it back always asks the control.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool ActivateApplets {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("ActivateApplets", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ActivateApplets;
            }
            set {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("ActivateApplets", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ActivateApplets = value;
            }
        }

        /// <summary>
        /// Boolean flag forwarded under dispatch id 8; same pattern as ActivateApplets: null guard,
        /// then direct pass-through.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(8)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool ActivateActiveXControls {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("ActivateActiveXControls", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ActivateActiveXControls;
            }
            set {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("ActivateActiveXControls", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ActivateActiveXControls = value;
            }
        }

        /// <summary>
        /// Boolean flag forwarded under dispatch id 9, with no local state.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(9)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool ActivateDTCs {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("ActivateDTCs", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ActivateDTCs;
            }
            set {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("ActivateDTCs", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ActivateDTCs = value;
            }
        }

        /// <summary>
        /// Boolean flag forwarded under dispatch id 11; dispatch id 10 is used by no property in
        /// this class.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(11)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool ShowDetails {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowDetails", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShowDetails;
            }
            set {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowDetails", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShowDetails = value;
            }
        }

        /// <summary>
        /// Boolean flag forwarded under dispatch id 12.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(12)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool ShowBorders {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowBorders", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShowBorders;
            }
            set {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowBorders", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShowBorders = value;
            }
        }

        /// <summary>
        /// Uses the DHTMLEDITAPPEARANCE enum, the same type as ScrollbarAppearance; values outside
        /// the enum are still passed to COM because C# enums accept any underlying integer.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(13)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual DHTMLEDLib.DHTMLEDITAPPEARANCE Appearance {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("Appearance", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Appearance;
            }
            set {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("Appearance", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Appearance = value;
            }
        }

        /// <summary>
        /// Boolean flag forwarded under dispatch id 14; separate from ScrollbarAppearance, which
        /// takes an enum value.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(14)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool Scrollbars {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("Scrollbars", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Scrollbars;
            }
            set {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("Scrollbars", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Scrollbars = value;
            }
        }

        /// <summary>
        /// Same enum type and pass-through as Appearance, under dispatch id 15.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(15)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual DHTMLEDLib.DHTMLEDITAPPEARANCE ScrollbarAppearance {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("ScrollbarAppearance", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ScrollbarAppearance;
            }
            set {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("ScrollbarAppearance", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ScrollbarAppearance = value;
            }
        }

        /// <summary>
        /// Boolean flag forwarded under dispatch id 16.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(16)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool SourceCodePreservation {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("SourceCodePreservation", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SourceCodePreservation;
            }
            set {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("SourceCodePreservation", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SourceCodePreservation = value;
            }
        }

        /// <summary>
        /// Boolean flag forwarded under dispatch id 18; dispatch id 17 belongs to DocumentHTML
        /// above.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(18)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool AbsoluteDropMode {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("AbsoluteDropMode", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AbsoluteDropMode;
            }
            set {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("AbsoluteDropMode", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AbsoluteDropMode = value;
            }
        }

        /// <summary>
        /// Integer forwarded under dispatch id 19 with no range check here; zero or negative values
        /// reach the control as given.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(19)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int SnapToGridX {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("SnapToGridX", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SnapToGridX;
            }
            set {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("SnapToGridX", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SnapToGridX = value;
            }
        }

        /// <summary>
        /// Integer forwarded under dispatch id 20, the vertical counterpart of SnapToGridX, also
        /// unchecked.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(20)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int SnapToGridY {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("SnapToGridY", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SnapToGridY;
            }
            set {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("SnapToGridY", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SnapToGridY = value;
            }
        }

        /// <summary>
        /// Boolean forwarded under dispatch id 21; it is a separate property from the two spacing
        /// values, and setting one does not change the others here.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(21)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool SnapToGrid {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("SnapToGrid", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SnapToGrid;
            }
            set {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("SnapToGrid", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SnapToGrid = value;
            }
        }

        /// <summary>
        /// Read-only flag under dispatch id 22; there is no setter, so it can only be changed
        /// through the control itself.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(22)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsDirty {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("IsDirty", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsDirty;
            }
        }

        /// <summary>
        /// Read-only string under dispatch id 23, returned unchanged from the control.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(23)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string CurrentDocumentPath {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("CurrentDocumentPath", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CurrentDocumentPath;
            }
        }

        /// <summary>
        /// Read and write string under dispatch id 24; the value is passed through without any
        /// format check.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(24)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string BaseURL {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("BaseURL", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BaseURL;
            }
            set {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("BaseURL", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BaseURL = value;
            }
        }

        /// <summary>
        /// Read-only string under dispatch id 25.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(25)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string DocumentTitle {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("DocumentTitle", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DocumentTitle;
            }
        }

        /// <summary>
        /// Boolean forwarded under dispatch id 30; no property in this class uses ids 26 to 29.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(30)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool UseDivOnCarriageReturn {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("UseDivOnCarriageReturn", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UseDivOnCarriageReturn;
            }
            set {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("UseDivOnCarriageReturn", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UseDivOnCarriageReturn = value;
            }
        }

        /// <summary>
        /// Read-only flag under dispatch id 33, queried fresh from the control on each read.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(33)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool Busy {
            get {
                if ((this.ocx == null)) {
                    throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("Busy", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Busy;
            }
        }
        #endregion
        #region Event Proxies

        /// <summary>
        /// Each event has a private delegate field like this one: null until the first handler is
        /// added, and null again after the last one is removed.
        /// </summary>
        private System.EventHandler _DocumentCompleteEvent;

        private System.EventHandler _DisplayChangedEvent;

        /// <summary>
        /// Uses a handler type that takes a _DHTMLSafeEvents_ShowContextMenuEvent, so handlers
        /// receive the coordinates rather than a plain EventArgs.
        /// </summary>
        private _DHTMLSafeEvents_ShowContextMenuEventHandler _ShowContextMenuEvent;

        /// <summary>
        /// Handler type carrying a _DHTMLSafeEvents_ContextMenuActionEvent with the chosen item
        /// index.
        /// </summary>
        private _DHTMLSafeEvents_ContextMenuActionEventHandler _ContextMenuActionEvent;

        private System.EventHandler _onmousedownEvent;

        private System.EventHandler _onmousemoveEvent;

        private System.EventHandler _onmouseupEvent;

        private System.EventHandler _onmouseoutEvent;

        private System.EventHandler _onmouseoverEvent;

        private System.EventHandler _onclickEvent;

        private System.EventHandler _ondblclickEvent;

        private System.EventHandler _onkeydownEvent;

        private System.EventHandler _onkeypressEvent;

        private System.EventHandler _onkeyupEvent;

        private System.EventHandler _onblurEvent;

        private System.EventHandler _onreadystatechangeEvent;

        /// <summary>
        /// Managed definition for event DocumentComplete.  
        /// </summary>
        public event System.EventHandler DocumentComplete {
            // Synchronized on an instance accessor locks this object, so two threads adding
            // handlers at once cannot lose one through the read, combine and write of the field.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Combine with a null field returns the new handler itself; adding the same
                // handler twice makes it run twice per event.
                this._DocumentCompleteEvent = ((System.EventHandler)(System.Delegate.Combine(this._DocumentCompleteEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Remove drops the last matching entry only; removing a handler that was never
                // added leaves the field unchanged, and removing the only one sets it to null.
                this._DocumentCompleteEvent = ((System.EventHandler)(System.Delegate.Remove(this._DocumentCompleteEvent, value)));
            }
        }

        /// <summary>
        /// Managed definition for event DisplayChanged.  
        /// </summary>
        public event System.EventHandler DisplayChanged {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._DisplayChangedEvent = ((System.EventHandler)(System.Delegate.Combine(this._DisplayChangedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._DisplayChangedEvent = ((System.EventHandler)(System.Delegate.Remove(this._DisplayChangedEvent, value)));
            }
        }

        /// <summary>
        /// Managed definition for event ShowContextMenu.  
        /// </summary>
        public event _DHTMLSafeEvents_ShowContextMenuEventHandler ShowContextMenu {
            // Same locked add and remove pattern as the plain events, but typed to the context
            // menu handler, so the cast must match that delegate type.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._ShowContextMenuEvent = ((_DHTMLSafeEvents_ShowContextMenuEventHandler)(System.Delegate.Combine(this._ShowContextMenuEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._ShowContextMenuEvent = ((_DHTMLSafeEvents_ShowContextMenuEventHandler)(System.Delegate.Remove(this._ShowContextMenuEvent, value)));
            }
        }

        /// <summary>
        /// Managed definition for event ContextMenuAction.  
        /// </summary>
        public event _DHTMLSafeEvents_ContextMenuActionEventHandler ContextMenuAction {
            // Same pattern for the menu action event; its field is typed to the action handler.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._ContextMenuActionEvent = ((_DHTMLSafeEvents_ContextMenuActionEventHandler)(System.Delegate.Combine(this._ContextMenuActionEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._ContextMenuActionEvent = ((_DHTMLSafeEvents_ContextMenuActionEventHandler)(System.Delegate.Remove(this._ContextMenuActionEvent, value)));
            }
        }

        /// <summary>
        /// Mouse and keyboard events from here on use plain EventHandler, so subscribers get no
        /// position or key data through these arguments.
        /// </summary>
        public event System.EventHandler onmousedown {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._onmousedownEvent = ((System.EventHandler)(System.Delegate.Combine(this._onmousedownEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._onmousedownEvent = ((System.EventHandler)(System.Delegate.Remove(this._onmousedownEvent, value)));
            }
        }

        /// <summary>
        /// Locked add and remove around _onmousemoveEvent, following the same rules as
        /// DocumentComplete.
        /// </summary>
        public event System.EventHandler onmousemove {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._onmousemoveEvent = ((System.EventHandler)(System.Delegate.Combine(this._onmousemoveEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._onmousemoveEvent = ((System.EventHandler)(System.Delegate.Remove(this._onmousemoveEvent, value)));
            }
        }

        public event System.EventHandler onmouseup {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._onmouseupEvent = ((System.EventHandler)(System.Delegate.Combine(this._onmouseupEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._onmouseupEvent = ((System.EventHandler)(System.Delegate.Remove(this._onmouseupEvent, value)));
            }
        }

        public event System.EventHandler onmouseout {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._onmouseoutEvent = ((System.EventHandler)(System.Delegate.Combine(this._onmouseoutEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._onmouseoutEvent = ((System.EventHandler)(System.Delegate.Remove(this._onmouseoutEvent, value)));
            }
        }

        public event System.EventHandler onmouseover {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._onmouseoverEvent = ((System.EventHandler)(System.Delegate.Combine(this._onmouseoverEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._onmouseoverEvent = ((System.EventHandler)(System.Delegate.Remove(this._onmouseoverEvent, value)));
            }
        }

        /// <summary>
        /// Locked accessors around _onclickEvent; the same add-twice and remove-absent rules apply.
        /// </summary>
        public event System.EventHandler onclick {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._onclickEvent = ((System.EventHandler)(System.Delegate.Combine(this._onclickEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._onclickEvent = ((System.EventHandler)(System.Delegate.Remove(this._onclickEvent, value)));
            }
        }

        public event System.EventHandler ondblclick {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._ondblclickEvent = ((System.EventHandler)(System.Delegate.Combine(this._ondblclickEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._ondblclickEvent = ((System.EventHandler)(System.Delegate.Remove(this._ondblclickEvent, value)));
            }
        }

        /// <summary>
        /// Key events use plain EventHandler too; any key information would have to come from the
        /// control or its document.
        /// </summary>
        public event System.EventHandler onkeydown {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._onkeydownEvent = ((System.EventHandler)(System.Delegate.Combine(this._onkeydownEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._onkeydownEvent = ((System.EventHandler)(System.Delegate.Remove(this._onkeydownEvent, value)));
            }
        }

        public event System.EventHandler onkeypress {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._onkeypressEvent = ((System.EventHandler)(System.Delegate.Combine(this._onkeypressEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._onkeypressEvent = ((System.EventHandler)(System.Delegate.Remove(this._onkeypressEvent, value)));
            }
        }

        public event System.EventHandler onkeyup {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._onkeyupEvent = ((System.EventHandler)(System.Delegate.Combine(this._onkeyupEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._onkeyupEvent = ((System.EventHandler)(System.Delegate.Remove(this._onkeyupEvent, value)));
            }
        }

        public event System.EventHandler onblur {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._onblurEvent = ((System.EventHandler)(System.Delegate.Combine(this._onblurEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._onblurEvent = ((System.EventHandler)(System.Delegate.Remove(this._onblurEvent, value)));
            }
        }

        /// <summary>
        /// Last of the event accessors, kept in _onreadystatechangeEvent with the same locking.
        /// </summary>
        public event System.EventHandler onreadystatechange {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._onreadystatechangeEvent = ((System.EventHandler)(System.Delegate.Combine(this._onreadystatechangeEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._onreadystatechangeEvent = ((System.EventHandler)(System.Delegate.Remove(this._onreadystatechangeEvent, value)));
            }
        }
        #endregion
        #region Method Proxy
        /// <summary>
        /// Convenience overload that supplies the default execution option and an absent third
        /// argument. It calls the interface method through reflection because the third parameter
        /// is by-ref and the Missing marker cannot be passed by ref directly.
        /// </summary>
        public virtual object ExecCommand(DHTMLEDLib.DHTMLEDITCMDID cmdID) {
            // Guard uses the MethodInvoke kind, as do all method proxies below.
            if ((this.ocx == null)) {
                throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("ExecCommand", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            object[] args = new object[3];
            args[0] = cmdID;
            // Fills the second argument with the default execution option, so this overload gives
            // no control over how the command runs.
            args[1] = DHTMLEDLib.OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT;
            // Missing.Value marks the by-ref third argument as absent; any value the control
            // writes back lands in args and is discarded.
            args[2] = global::System.Reflection.Missing.Value;
            object[] temp0 = args;
            global::System.Type t0 = typeof(DHTMLEDLib.IDHTMLSafe);
            // Looks up the method by name on the interface type on every call; nothing is cached
            // between calls.
            global::System.Reflection.MethodInfo m0 = t0.GetMethod("ExecCommand");
            // Reflection wraps any exception thrown by the call in a TargetInvocationException,
            // unlike the direct call in the other overload.
            object _ret = m0.Invoke(this.ocx, temp0);
            return _ret;
        }
        
        /// <summary>
        /// Full overload that calls the interface directly with the caller's execution option and
        /// argument.
        /// </summary>
        public virtual object ExecCommand(DHTMLEDLib.DHTMLEDITCMDID cmdID, DHTMLEDLib.OLECMDEXECOPT cmdexecopt, ref object pInVar) {
            if ((this.ocx == null)) {
                throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("ExecCommand", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // pInVar is passed by ref, so after the call the caller's variable holds whatever the
            // control left in it.
            object _ret = this.ocx.ExecCommand(cmdID, cmdexecopt, ref pInVar);
            return _ret;
        }
        
        /// <summary>
        /// Returns the control's status flags for one command id without changing state; useful
        /// before calling ExecCommand.
        /// </summary>
        public virtual DHTMLEDLib.DHTMLEDITCMDF QueryStatus(DHTMLEDLib.DHTMLEDITCMDID cmdID) {
            if ((this.ocx == null)) {
                throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("QueryStatus", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            DHTMLEDLib.DHTMLEDITCMDF _ret = this.ocx.QueryStatus(cmdID);
            return _ret;
        }
        
        /// <summary>
        /// Both arrays are passed by ref as plain objects; this wrapper checks neither their type
        /// nor their lengths, so any mismatch is left to the control.
        /// </summary>
        public virtual void SetContextMenu(ref object menuStrings, ref object menuStates) {
            if ((this.ocx == null)) {
                throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("SetContextMenu", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetContextMenu(ref menuStrings, ref menuStates);
        }
        
        /// <summary>
        /// Forwards to the control with no arguments; nothing in this wrapper resets local state,
        /// because the wrapper keeps none.
        /// </summary>
        public virtual void NewDocument() {
            if ((this.ocx == null)) {
                throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("NewDocument", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.NewDocument();
        }
        
        /// <summary>
        /// The URL string goes through unchanged; loading happens inside the control.
        /// </summary>
        public virtual void LoadURL(string url) {
            if ((this.ocx == null)) {
                throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("LoadURL", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.LoadURL(url);
        }
        
        /// <summary>
        /// Returns the control's result for the given source string; the input is not altered or
        /// checked here.
        /// </summary>
        public virtual string FilterSourceCode(string sourceCodeIn) {
            if ((this.ocx == null)) {
                throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("FilterSourceCode", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string _ret = this.ocx.FilterSourceCode(sourceCodeIn);
            return _ret;
        }
        
        /// <summary>
        /// Declared virtual without override, so it hides Control.Refresh: code calling Refresh
        /// through a Control reference runs the base method, not this one.
        /// </summary>
        public virtual void Refresh() {
            if ((this.ocx == null)) {
                throw new global::System.Windows.Forms.AxHost.InvalidActiveXStateException("Refresh", global::System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Refresh();
        }
        #endregion
        #region Protected Methods
        /// <summary>
        /// Runs after AttachInterfaces, since it hands ocx to the cookie. The multicaster is
        /// created first so it exists when the connection point starts delivering events.
        /// </summary>
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxDHTMLSafeEventMulticaster(this);
                // Connects the multicaster to the _DHTMLSafeEvents connection point of ocx. If ocx
                // is null or the connection fails, the exception is caught below and cookie keeps
                // its earlier value.
                this.cookie = new global::System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(DHTMLEDLib._DHTMLSafeEvents));
            }
            catch (global::System.Exception ) {
            }
        }
        
        protected override void DetachSink() {
            try {
                // Stops event delivery. If no cookie was ever made, the resulting exception is
                // caught like any other, so detaching never throws to AxHost.
                this.cookie.Disconnect();
            }
            catch (global::System.Exception ) {
            }
        }
        
        protected override void AttachInterfaces() {
            try {
                // Casts the created COM object to the typed interface; if the cast fails, the
                // exception is swallowed, ocx stays null and every proxy throws
                // InvalidActiveXStateException.
                this.ocx = ((DHTMLEDLib.IDHTMLSafe)(this.GetOcx()));
            }
            catch (global::System.Exception ) {
            }
        }
        #endregion
        #region Delegate Methods

        /// <summary>
        /// These methods are internal, so only code in this assembly can fire the events; each one
        /// forwards sender and arguments unchanged to every subscribed handler.
        /// </summary>
        internal void RaiseOnDocumentComplete(object sender, System.EventArgs e) {
            // With no subscribers the field is null and the event is simply dropped, with no
            // error.
            if ((this._DocumentCompleteEvent != null)) {
                this._DocumentCompleteEvent(sender, e);
            }
        }
        internal void RaiseOnDisplayChanged(object sender, System.EventArgs e) {
            if ((this._DisplayChangedEvent != null)) {
                this._DisplayChangedEvent(sender, e);
            }
        }
        /// <summary>
        /// Passes the context menu argument object through as is, so handlers see the same instance
        /// the caller built.
        /// </summary>
        internal void RaiseOnShowContextMenu(object sender, _DHTMLSafeEvents_ShowContextMenuEvent e) {
            if ((this._ShowContextMenuEvent != null)) {
                this._ShowContextMenuEvent(sender, e);
            }
        }
        /// <summary>
        /// Same forward-if-subscribed rule, for the menu action argument.
        /// </summary>
        internal void RaiseOnContextMenuAction(object sender, _DHTMLSafeEvents_ContextMenuActionEvent e) {
            if ((this._ContextMenuActionEvent != null)) {
                this._ContextMenuActionEvent(sender, e);
            }
        }
        /// <summary>
        /// Mouse and key raisers follow the same pattern and take plain EventArgs.
        /// </summary>
        internal void RaiseOnonmousedown(object sender, System.EventArgs e) {
            if ((this._onmousedownEvent != null)) {
                this._onmousedownEvent(sender, e);
            }
        }
        internal void RaiseOnonmousemove(object sender, System.EventArgs e) {
            if ((this._onmousemoveEvent != null)) {
                this._onmousemoveEvent(sender, e);
            }
        }
        internal void RaiseOnonmouseup(object sender, System.EventArgs e) {
            if ((this._onmouseupEvent != null)) {
                this._onmouseupEvent(sender, e);
            }
        }
        internal void RaiseOnonmouseout(object sender, System.EventArgs e) {
            if ((this._onmouseoutEvent != null)) {
                this._onmouseoutEvent(sender, e);
            }
        }
        internal void RaiseOnonmouseover(object sender, System.EventArgs e) {
            if ((this._onmouseoverEvent != null)) {
                this._onmouseoverEvent(sender, e);
            }
        }
        /// <summary>
        /// Forwards to _onclickEvent only when at least one handler is subscribed.
        /// </summary>
        internal void RaiseOnonclick(object sender, System.EventArgs e) {
            if ((this._onclickEvent != null)) {
                this._onclickEvent(sender, e);
            }
        }
        internal void RaiseOnondblclick(object sender, System.EventArgs e) {
            if ((this._ondblclickEvent != null)) {
                this._ondblclickEvent(sender, e);
            }
        }
        internal void RaiseOnonkeydown(object sender, System.EventArgs e) {
            if ((this._onkeydownEvent != null)) {
                this._onkeydownEvent(sender, e);
            }
        }
        internal void RaiseOnonkeypress(object sender, System.EventArgs e) {
            if ((this._onkeypressEvent != null)) {
                this._onkeypressEvent(sender, e);
            }
        }
        internal void RaiseOnonkeyup(object sender, System.EventArgs e) {
            if ((this._onkeyupEvent != null)) {
                this._onkeyupEvent(sender, e);
            }
        }
        internal void RaiseOnonblur(object sender, System.EventArgs e) {
            if ((this._onblurEvent != null)) {
                this._onblurEvent(sender, e);
            }
        }
        /// <summary>
        /// Last raiser, for the ready-state event, following the same null check.
        /// </summary>
        internal void RaiseOnonreadystatechange(object sender, System.EventArgs e) {
            if ((this._onreadystatechangeEvent != null)) {
                this._onreadystatechangeEvent(sender, e);
            }
        }
        #endregion
    }
}
