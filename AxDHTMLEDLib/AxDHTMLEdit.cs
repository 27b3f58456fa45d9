/*
 * Hosts a COM editing control in Windows Forms by deriving from AxHost and forwarding each public
 * method and property to the IDHTMLEdit interface held in ocx. AxHost calls AttachInterfaces to
 * fill ocx, CreateSink to attach an AxDHTMLEditEventMulticaster to the control's _DHTMLEditEvents
 * connection point, and DetachSink to disconnect it. Until ocx is set, every forwarding member
 * throws InvalidActiveXStateException. Events all follow one shape: synchronized add and remove
 * accessors combine delegates into a private field, and an internal RaiseOn method invokes that
 * field when it is not null. Methods with an optional COM argument come in pairs, and the shorter
 * one calls through reflection with Missing.Value in the omitted slot.
 */
namespace AxDHTMLEDLib
{
    using DHTMLEDLib;
    using mshtml;
    using System;
    using System.ComponentModel;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    /// <summary>
    /// The constructor passes this same class id to AxHost, which uses it to create the COM object.
    /// DefaultEvent makes DocumentComplete the event a designer wires up by default, and
    /// DesignTimeVisible lets the control appear on a design surface.
    /// </summary>
    [DefaultEvent("DocumentComplete"), DesignTimeVisible(true), AxHost.Clsid("{2d360200-fff5-11d1-8d03-00a0c959bc0a}")]
    public class AxDHTMLEdit : AxHost
    {
        // Fields
        private IDHTMLEdit ocx;
        /// <summary>
        /// Sink object built in CreateSink with a back reference to this control; it is the object
        /// registered with the COM connection point.
        /// </summary>
        private AxDHTMLEditEventMulticaster eventMulticaster;
        /// <summary>
        /// Connection handle returned when the sink is attached; DetachSink calls Disconnect on it.
        /// It is never assigned if the first CreateSink attempt fails.
        /// </summary>
        private ConnectionPointCookie cookie;
        /// <summary>
        /// Backing delegate lists for the public events, one field per event. Each field holds null
        /// while no handler is attached, and the RaiseOn methods test for that before invoking.
        /// </summary>
        private EventHandler DocumentCompleteEvent;
        private EventHandler DisplayChangedEvent;
        /// <summary>
        /// The two context-menu events use their own delegate types, and their argument objects are
        /// _DHTMLEditEvents_ShowContextMenuEvent and _DHTMLEditEvents_ContextMenuActionEvent rather
        /// than plain EventArgs.
        /// </summary>
        private _DHTMLEditEvents_ShowContextMenuEventHandler ShowContextMenuEvent;
        private _DHTMLEditEvents_ContextMenuActionEventHandler ContextMenuActionEvent;
        /// <summary>
        /// The on-prefixed fields back the mouse, keyboard, blur and ready-state events. All of
        /// them use plain EventHandler, so handlers receive only a sender and an EventArgs.
        /// </summary>
        private EventHandler onmousedownEvent;
        private EventHandler onmousemoveEvent;
        private EventHandler onmouseupEvent;
        private EventHandler onmouseoutEvent;
        private EventHandler onmouseoverEvent;
        private EventHandler onclickEvent;
        private EventHandler ondblclickEvent;
        private EventHandler onkeydownEvent;
        private EventHandler onkeypressEvent;
        private EventHandler onkeyupEvent;
        private EventHandler onblurEvent;
        private EventHandler onreadystatechangeEvent;

        // Events
        public event EventHandler DocumentComplete
        {
            // Synchronized on an instance accessor locks this control for the duration of the
            // call, so concurrent add and remove calls cannot lose a handler while the field is
            // being reassigned.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                // Delegate.Combine with a null field returns value itself, so the first subscriber
                // creates the list and later ones append to it.
                this.DocumentCompleteEvent = (EventHandler)Delegate.Combine(this.DocumentCompleteEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                // Removing a handler that is not in the list leaves the field unchanged; removing
                // the last one sets it back to null, which the raiser treats as no subscribers.
                this.DocumentCompleteEvent = (EventHandler)Delegate.Remove(this.DocumentCompleteEvent, value);
            }
        }

        public event EventHandler DisplayChanged
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.DisplayChangedEvent = (EventHandler)Delegate.Combine(this.DisplayChangedEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.DisplayChangedEvent = (EventHandler)Delegate.Remove(this.DisplayChangedEvent, value);
            }
        }

        public event _DHTMLEditEvents_ShowContextMenuEventHandler ShowContextMenu
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                // Same combine pattern, with the result cast back to the event's own delegate
                // type; the cast holds because both operands share that type.
                this.ShowContextMenuEvent = (_DHTMLEditEvents_ShowContextMenuEventHandler)Delegate.Combine(this.ShowContextMenuEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.ShowContextMenuEvent = (_DHTMLEditEvents_ShowContextMenuEventHandler)Delegate.Remove(this.ShowContextMenuEvent, value);
            }
        }

        public event _DHTMLEditEvents_ContextMenuActionEventHandler ContextMenuAction
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.ContextMenuActionEvent = (_DHTMLEditEvents_ContextMenuActionEventHandler)Delegate.Combine(this.ContextMenuActionEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.ContextMenuActionEvent = (_DHTMLEditEvents_ContextMenuActionEventHandler)Delegate.Remove(this.ContextMenuActionEvent, value);
            }
        }

        /// <summary>
        /// The mouse and keyboard events from here on repeat the DocumentComplete accessor pattern,
        /// each with its own backing field and the same lock on this instance.
        /// </summary>
        public event EventHandler onmousedown
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onmousedownEvent = (EventHandler)Delegate.Combine(this.onmousedownEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onmousedownEvent = (EventHandler)Delegate.Remove(this.onmousedownEvent, value);
            }
        }

        public event EventHandler onmousemove
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onmousemoveEvent = (EventHandler)Delegate.Combine(this.onmousemoveEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onmousemoveEvent = (EventHandler)Delegate.Remove(this.onmousemoveEvent, value);
            }
        }

        public event EventHandler onmouseup
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onmouseupEvent = (EventHandler)Delegate.Combine(this.onmouseupEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onmouseupEvent = (EventHandler)Delegate.Remove(this.onmouseupEvent, value);
            }
        }

        public event EventHandler onmouseout
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onmouseoutEvent = (EventHandler)Delegate.Combine(this.onmouseoutEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onmouseoutEvent = (EventHandler)Delegate.Remove(this.onmouseoutEvent, value);
            }
        }

        public event EventHandler onmouseover
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onmouseoverEvent = (EventHandler)Delegate.Combine(this.onmouseoverEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onmouseoverEvent = (EventHandler)Delegate.Remove(this.onmouseoverEvent, value);
            }
        }

        public event EventHandler onclick
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onclickEvent = (EventHandler)Delegate.Combine(this.onclickEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onclickEvent = (EventHandler)Delegate.Remove(this.onclickEvent, value);
            }
        }

        public event EventHandler ondblclick
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.ondblclickEvent = (EventHandler)Delegate.Combine(this.ondblclickEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.ondblclickEvent = (EventHandler)Delegate.Remove(this.ondblclickEvent, value);
            }
        }

        public event EventHandler onkeydown
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onkeydownEvent = (EventHandler)Delegate.Combine(this.onkeydownEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onkeydownEvent = (EventHandler)Delegate.Remove(this.onkeydownEvent, value);
            }
        }

        public event EventHandler onkeypress
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onkeypressEvent = (EventHandler)Delegate.Combine(this.onkeypressEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onkeypressEvent = (EventHandler)Delegate.Remove(this.onkeypressEvent, value);
            }
        }

        public event EventHandler onkeyup
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onkeyupEvent = (EventHandler)Delegate.Combine(this.onkeyupEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onkeyupEvent = (EventHandler)Delegate.Remove(this.onkeyupEvent, value);
            }
        }

        public event EventHandler onblur
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onblurEvent = (EventHandler)Delegate.Combine(this.onblurEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onblurEvent = (EventHandler)Delegate.Remove(this.onblurEvent, value);
            }
        }

        /// <summary>
        /// Last event of the set; its handlers run only from RaiseOnonreadystatechange.
        /// </summary>
        public event EventHandler onreadystatechange
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onreadystatechangeEvent = (EventHandler)Delegate.Combine(this.onreadystatechangeEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onreadystatechangeEvent = (EventHandler)Delegate.Remove(this.onreadystatechangeEvent, value);
            }
        }

        // Constructors
        public AxDHTMLEdit() : base("2d360200-fff5-11d1-8d03-00a0c959bc0a")
        {
        }

        /// <summary>
        /// Short form of LoadDocument that omits the prompt argument. It calls the interface method
        /// through reflection and passes Missing.Value in the second slot, which COM interop marks
        /// as an omitted optional parameter so the control applies its own default.
        /// </summary>
        public virtual void LoadDocument(ref object pathIn)
        {
            // Raised when ocx is still null, either because AxHost has not yet attached the
            // control or because the cast in AttachInterfaces failed. The same guard opens every
            // method and property accessor below.
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("LoadDocument", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Array slots follow the interface method's parameter order: the path first, then the
            // omitted prompt flag. MethodInfo.Invoke writes by-reference results back into this
            // array.
            object[] parameters = new object[] { pathIn, Missing.Value };
            // GetMethod by name alone requires that IDHTMLEdit declare exactly one method with
            // this name; with more than one it throws AmbiguousMatchException.
            MethodInfo method = typeof(IDHTMLEdit).GetMethod("LoadDocument");
            method.Invoke(this.ocx, parameters);
            // Copies back whatever the control left in the path slot, so the caller's ref variable
            // gets the same update it would from the two-argument overload.
            pathIn = parameters[0];
        }

        /// <summary>
        /// Direct typed call; both arguments go by reference, so the control may replace either of
        /// the caller's values.
        /// </summary>
        public virtual void LoadDocument(ref object pathIn, ref object promptUser)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("LoadDocument", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.LoadDocument(ref pathIn, ref promptUser);
        }

        /// <summary>
        /// Mirrors the short LoadDocument: the prompt argument goes out as Missing.Value through
        /// reflection, and the possibly updated path is copied back into pathIn afterward.
        /// </summary>
        public virtual void SaveDocument(ref object pathIn)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SaveDocument", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            object[] parameters = new object[] { pathIn, Missing.Value };
            MethodInfo method = typeof(IDHTMLEdit).GetMethod("SaveDocument");
            method.Invoke(this.ocx, parameters);
            pathIn = parameters[0];
        }

        /// <summary>
        /// Typed call with both arguments by reference, as in the two-argument LoadDocument.
        /// </summary>
        public virtual void SaveDocument(ref object pathIn, ref object promptUser)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SaveDocument", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SaveDocument(ref pathIn, ref promptUser);
        }

        /// <summary>
        /// Prints with the control's default for withUI by passing Missing.Value. Nothing is copied
        /// back because the caller supplies no argument.
        /// </summary>
        public virtual void PrintDocument()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("PrintDocument", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            object[] parameters = new object[] { Missing.Value };
            MethodInfo method = typeof(IDHTMLEdit).GetMethod("PrintDocument");
            method.Invoke(this.ocx, parameters);
        }

        /// <summary>
        /// Forwards the caller's withUI value by reference, so the control may change it.
        /// </summary>
        public virtual void PrintDocument(ref object withUI)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("PrintDocument", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.PrintDocument(ref withUI);
        }

        /// <summary>
        /// Runs a command with the execution option OLECMDEXECOPT_DODEFAULT and no input value. The
        /// result is whatever the interface method returns, boxed by MethodInfo.Invoke, and any
        /// value the control writes into the input slot is discarded.
        /// </summary>
        public virtual object ExecCommand(DHTMLEDITCMDID cmdID)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ExecCommand", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The third slot is Missing.Value, which marks the input argument as omitted.
            object[] parameters = new object[] { cmdID, OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT, Missing.Value };
            MethodInfo method = typeof(IDHTMLEdit).GetMethod("ExecCommand");
            return method.Invoke(this.ocx, parameters);
        }

        /// <summary>
        /// Full form: the caller chooses the execution option and supplies an input value that the
        /// control may overwrite through the ref parameter.
        /// </summary>
        public virtual object ExecCommand(DHTMLEDITCMDID cmdID, OLECMDEXECOPT cmdexecopt, ref object pInVar)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ExecCommand", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ExecCommand(cmdID, cmdexecopt, ref pInVar);
        }

        /// <summary>
        /// AxHost calls this once the COM object exists. It is the only place ocx is set. Any
        /// exception is swallowed, so a failed cast surfaces later as InvalidActiveXStateException
        /// from the first member the caller uses.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = (IDHTMLEdit)this.GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Creates the sink with this control as its owner and registers it on the _DHTMLEditEvents
        /// connection point of ocx. Failures are swallowed, which leaves the events silently
        /// unconnected. If the multicaster is built but the cookie constructor throws, cookie keeps
        /// its earlier value, which is null on the first attempt.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxDHTMLEditEventMulticaster(this);
                // ConnectionPointCookie locates the connection point for the given event interface
                // on ocx and advises the multicaster on it; the returned object is what DetachSink
                // later disconnects.
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(_DHTMLEditEvents));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Stops event delivery by disconnecting the cookie that CreateSink stored. If cookie is
        /// null, the resulting NullReferenceException is caught like any other failure, so
        /// detaching after a failed attach has no effect.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Returns the control's DHTMLEDITCMDF flags for cmdID without executing the command.
        /// </summary>
        public virtual DHTMLEDITCMDF QueryStatus(DHTMLEDITCMDID cmdID)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("QueryStatus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.QueryStatus(cmdID);
        }

        /// <summary>
        /// Both arguments pass by reference to the control as given. The wrapper does not check
        /// their contents or lengths, and the control may replace either value.
        /// </summary>
        public virtual void SetContextMenu(ref object menuStrings, ref object menuStates)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetContextMenu", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetContextMenu(ref menuStrings, ref menuStates);
        }

        /// <summary>
        /// Forwarded without arguments; the control alone decides what the new document contains.
        /// </summary>
        public virtual void NewDocument()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("NewDocument", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.NewDocument();
        }

        /// <summary>
        /// Passes url through unchanged; a null or empty string reaches the control as is.
        /// </summary>
        public virtual void LoadURL(string url)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("LoadURL", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.LoadURL(url);
        }

        /// <summary>
        /// Returns the control's result for sourceCodeIn; apart from the ocx guard, the wrapper
        /// adds nothing.
        /// </summary>
        public virtual string FilterSourceCode(string sourceCodeIn)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("FilterSourceCode", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.FilterSourceCode(sourceCodeIn);
        }

        /// <summary>
        /// Declared virtual rather than override, so it hides Control.Refresh. A call through a
        /// Control reference runs the base repaint, while a call through this type reaches the COM
        /// control and throws if ocx is null.
        /// </summary>
        public virtual void Refresh()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Refresh", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Refresh();
        }

        /// <summary>
        /// Internal entry point that fires DocumentComplete with the given sender and arguments;
        /// with no subscribers the call does nothing.
        /// </summary>
        internal void RaiseOnDocumentComplete(object sender, EventArgs e)
        {
            if (this.DocumentCompleteEvent != null)
            {
                this.DocumentCompleteEvent(sender, e);
            }
        }

        /// <summary>
        /// Same test-then-invoke pattern for DisplayChanged. Handlers run synchronously on the
        /// calling thread, in the order they were subscribed.
        /// </summary>
        internal void RaiseOnDisplayChanged(object sender, EventArgs e)
        {
            if (this.DisplayChangedEvent != null)
            {
                this.DisplayChangedEvent(sender, e);
            }
        }
        /// <summary>
        /// Passes the event-specific argument object straight to subscribers, so any values they
        /// set on it are visible to the caller once this returns.
        /// </summary>
        internal void RaiseOnShowContextMenu(object sender, _DHTMLEditEvents_ShowContextMenuEvent e)
        {
            if (this.ShowContextMenuEvent != null)
            {
                this.ShowContextMenuEvent(sender, e);
            }
        }

        /// <summary>
        /// Fires ContextMenuAction with its own argument type; like the others, it does nothing
        /// when the field is null.
        /// </summary>
        internal void RaiseOnContextMenuAction(object sender, _DHTMLEditEvents_ContextMenuActionEvent e)
        {
            if (this.ContextMenuActionEvent != null)
            {
                this.ContextMenuActionEvent(sender, e);
            }
        }

        /// <summary>
        /// The RaiseOnon methods below all share one shape: test the backing field, then invoke it.
        /// An exception in a handler propagates to the caller, and handlers later in the list do
        /// not run.
        /// </summary>
        internal void RaiseOnonmousedown(object sender, EventArgs e)
        {
            if (this.onmousedownEvent != null)
            {
                this.onmousedownEvent(sender, e);
            }
        }

        internal void RaiseOnonmousemove(object sender, EventArgs e)
        {
            if (this.onmousemoveEvent != null)
            {
                this.onmousemoveEvent(sender, e);
            }
        }

        internal void RaiseOnonmouseup(object sender, EventArgs e)
        {
            if (this.onmouseupEvent != null)
            {
                this.onmouseupEvent(sender, e);
            }
        }

        internal void RaiseOnonmouseout(object sender, EventArgs e)
        {
            if (this.onmouseoutEvent != null)
            {
                this.onmouseoutEvent(sender, e);
            }
        }

        internal void RaiseOnonmouseover(object sender, EventArgs e)
        {
            if (this.onmouseoverEvent != null)
            {
                this.onmouseoverEvent(sender, e);
            }
        }

        /// <summary>
        /// Click subscribers get the sender and EventArgs exactly as passed in; no event details
        /// are added here.
        /// </summary>
        internal void RaiseOnonclick(object sender, EventArgs e)
        {
            if (this.onclickEvent != null)
            {
                this.onclickEvent(sender, e);
            }
        }

        internal void RaiseOnondblclick(object sender, EventArgs e)
        {
            if (this.ondblclickEvent != null)
            {
                this.ondblclickEvent(sender, e);
            }
        }

        internal void RaiseOnonkeydown(object sender, EventArgs e)
        {
            if (this.onkeydownEvent != null)
            {
                this.onkeydownEvent(sender, e);
            }
        }

        internal void RaiseOnonkeypress(object sender, EventArgs e)
        {
            if (this.onkeypressEvent != null)
            {
                this.onkeypressEvent(sender, e);
            }
        }

        internal void RaiseOnonkeyup(object sender, EventArgs e)
        {
            if (this.onkeyupEvent != null)
            {
                this.onkeyupEvent(sender, e);
            }
        }

        internal void RaiseOnonblur(object sender, EventArgs e)
        {
            if (this.onblurEvent != null)
            {
                this.onblurEvent(sender, e);
            }
        }

        /// <summary>
        /// Last raiser; it fires onreadystatechange subscribers with the arguments unchanged.
        /// </summary>
        internal void RaiseOnonreadystatechange(object sender, EventArgs e)
        {
            if (this.onreadystatechangeEvent != null)
            {
                this.onreadystatechangeEvent(sender, e);
            }
        }


        // Properties
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispIdAttribute(6), Browsable(false)]
        public virtual IHTMLDocument2 DOM
        {
            // Returns the control's document object as the mshtml IHTMLDocument2 interface.
            // Browsable(false) hides it from the property grid, and Hidden keeps the designer from
            // writing it into generated code.
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DOM", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DOM;
            }
        }

        /// <summary>
        /// DispIdAttribute carries the dispatch id of the matching COM property. Hidden, on this
        /// property and each one below, keeps the Windows Forms designer from serializing its value
        /// into generated code.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispIdAttribute(0x11)]
        public virtual string DocumentHTML
        {
            // Reads the control's current markup as one string; the wrapper keeps no cached copy.
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DocumentHTML", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DocumentHTML;
            }
            // Setting replaces the content through the control. The value is passed unchecked, so
            // a null string goes straight to COM.
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DocumentHTML", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DocumentHTML = value;
            }
        }

        /// <summary>
        /// The three Activate flags, with dispatch ids 7, 8 and 9, are pass-through booleans. The
        /// wrapper stores no copy, so each get is a fresh call to the control.
        /// </summary>
        [DispIdAttribute(7), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ActivateApplets
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ActivateApplets", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ActivateApplets;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ActivateApplets", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ActivateApplets = value;
            }
        }

        [DispIdAttribute(8), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ActivateActiveXControls
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ActivateActiveXControls", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ActivateActiveXControls;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ActivateActiveXControls", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ActivateActiveXControls = value;
            }
        }

        [DispIdAttribute(9), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ActivateDTCs
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ActivateDTCs", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ActivateDTCs;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ActivateDTCs", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ActivateDTCs = value;
            }
        }

        /// <summary>
        /// ShowDetails and the ShowBorders property after it are independent booleans; setting one
        /// does not touch the other in this wrapper.
        /// </summary>
        [DispIdAttribute(11), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ShowDetails
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ShowDetails", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShowDetails;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ShowDetails", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShowDetails = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispIdAttribute(12)]
        public virtual bool ShowBorders
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ShowBorders", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShowBorders;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ShowBorders", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShowBorders = value;
            }
        }

        /// <summary>
        /// Typed as DHTMLEDITAPPEARANCE. Any enum value, including a cast integer outside the
        /// declared members, is forwarded unchecked.
        /// </summary>
        [DispIdAttribute(13), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual DHTMLEDITAPPEARANCE Appearance
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Appearance", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Appearance;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Appearance", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Appearance = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispIdAttribute(14)]
        public virtual bool Scrollbars
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Scrollbars", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Scrollbars;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Scrollbars", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Scrollbars = value;
            }
        }

        /// <summary>
        /// Shares the DHTMLEDITAPPEARANCE type with Appearance but is a separate COM property with
        /// its own dispatch id.
        /// </summary>
        [DispIdAttribute(15), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual DHTMLEDITAPPEARANCE ScrollbarAppearance
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ScrollbarAppearance", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ScrollbarAppearance;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ScrollbarAppearance", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ScrollbarAppearance = value;
            }
        }

        [DispIdAttribute(16), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool SourceCodePreservation
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SourceCodePreservation", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SourceCodePreservation;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SourceCodePreservation", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SourceCodePreservation = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispIdAttribute(18)]
        public virtual bool AbsoluteDropMode
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AbsoluteDropMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AbsoluteDropMode;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AbsoluteDropMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AbsoluteDropMode = value;
            }
        }

        /// <summary>
        /// Grid spacing is a plain int with no range check here; zero or negative values reach the
        /// control as given.
        /// </summary>
        [DispIdAttribute(19), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int SnapToGridX
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SnapToGridX", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SnapToGridX;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SnapToGridX", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SnapToGridX = value;
            }
        }

        [DispIdAttribute(20), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int SnapToGridY
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SnapToGridY", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SnapToGridY;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SnapToGridY", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SnapToGridY = value;
            }
        }

        /// <summary>
        /// Read and written separately from SnapToGridX and SnapToGridY; the wrapper keeps no link
        /// between the switch and the spacing values.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispIdAttribute(0x15)]
        public virtual bool SnapToGrid
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SnapToGrid", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SnapToGrid;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SnapToGrid", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SnapToGrid = value;
            }
        }

        /// <summary>
        /// Read-only: there is no setter, so only the control itself can change its dirty state.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispIdAttribute(0x16)]
        public virtual bool IsDirty
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("IsDirty", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsDirty;
            }
        }

        /// <summary>
        /// Read-only; the path changes only through the control, for example after LoadDocument or
        /// SaveDocument calls made through this wrapper.
        /// </summary>
        [DispIdAttribute(0x17), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string CurrentDocumentPath
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("CurrentDocumentPath", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CurrentDocumentPath;
            }
        }

        /// <summary>
        /// Both accessors forward the string unchanged; a null value on set goes straight to the
        /// control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispIdAttribute(0x18)]
        public virtual string BaseURL
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BaseURL", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BaseURL;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BaseURL", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BaseURL = value;
            }
        }

        /// <summary>
        /// Read-only view of the title the control reports; there is no way to set it through this
        /// property.
        /// </summary>
        [DispIdAttribute(0x19), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string DocumentTitle
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DocumentTitle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DocumentTitle;
            }
        }

        [DispIdAttribute(30), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool UseDivOnCarriageReturn
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseDivOnCarriageReturn", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UseDivOnCarriageReturn;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseDivOnCarriageReturn", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UseDivOnCarriageReturn = value;
            }
        }

        /// <summary>
        /// Read-only flag. Like every property here, it is fetched live from the control on each
        /// read.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispIdAttribute(0x21)]
        public virtual bool Busy
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Busy", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Busy;
            }
        }

        /// <summary>
        /// Readable and writable like the other flags; each get or set is a separate COM call
        /// guarded by the same ocx check.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispIdAttribute(0x1a)]
        public virtual bool BrowseMode
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BrowseMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BrowseMode;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BrowseMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BrowseMode = value;
            }
        }
    }
}
