/*
 * Relays events from the DHTMLSafe COM event interface to the AxDHTMLSafe control that owns this
 * object. Whatever event source the multicaster is attached to calls its _DHTMLSafeEvents methods.
 * Each method builds an event-args object and passes it to the parent's matching RaiseOn method,
 * with the parent itself as the sender. The parent must be given at construction, because every
 * relay goes through it. The delegates at the end give typed handler signatures for the
 * context-menu events that carry data, in both the DHTMLSafe and DHTMLEdit event sets.
 */
namespace AxDHTMLEDLib {
    using System;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using DHTMLEDLib;

    /// <summary>
    /// With ClassInterfaceType.None, no class interface is generated, so COM sees this object only
    /// through the interfaces it implements, here _DHTMLSafeEvents.
    /// </summary>
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class AxDHTMLSafeEventMulticaster : DHTMLEDLib._DHTMLSafeEvents
    {
        /// <summary>
        /// Set only in the constructor. It is both the object whose RaiseOn methods are called and
        /// the sender that handlers receive.
        /// </summary>
        private AxDHTMLSafe parent;

        public AxDHTMLSafeEventMulticaster(AxDHTMLSafe parent)
        {
            this.parent = parent;
        }

        public virtual void DocumentComplete()
        {
            // Events without data get a new EventArgs on each call, so handlers receive no details
            // about the event.
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnDocumentComplete(parent, e);
        }

        public virtual void DisplayChanged()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnDisplayChanged(parent, e);
        }

        public virtual void ShowContextMenu(int xPos, int yPos)
        {
            // The two coordinates are copied unchanged into the event object, so handlers see the
            // same values the event source passed in.
            _DHTMLSafeEvents_ShowContextMenuEvent e = new _DHTMLSafeEvents_ShowContextMenuEvent(xPos, yPos);
            parent.RaiseOnShowContextMenu(parent, e);
        }

        public virtual void ContextMenuAction(int itemIndex)
        {
            // The item index goes to handlers exactly as the event source sent it; no range check
            // is done here.
            _DHTMLSafeEvents_ContextMenuActionEvent e = new _DHTMLSafeEvents_ContextMenuActionEvent(itemIndex);
            parent.RaiseOnContextMenuAction(parent, e);
        }

        public virtual void onmousedown()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnonmousedown(parent, e);
        }

        public virtual void onmousemove()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnonmousemove(parent, e);
        }

        public virtual void onmouseup()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnonmouseup(parent, e);
        }

        public virtual void onmouseout()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnonmouseout(parent, e);
        }

        public virtual void onmouseover()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnonmouseover(parent, e);
        }

        public virtual void onclick()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnonclick(parent, e);
        }

        public virtual void ondblclick()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnondblclick(parent, e);
        }

        public virtual void onkeydown()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnonkeydown(parent, e);
        }

        public virtual void onkeypress()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnonkeypress(parent, e);
        }

        public virtual void onkeyup()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnonkeyup(parent, e);
        }

        public virtual void onblur()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnonblur(parent, e);
        }

        public virtual void onreadystatechange()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnonreadystatechange(parent, e);
        }
    }
    /// <summary>
    /// The first argument receives the sender, which the multicaster sets to the parent control.
    /// The second receives the typed event object built above.
    /// </summary>
    public delegate void _DHTMLSafeEvents_ContextMenuActionEventHandler(object sender, _DHTMLSafeEvents_ContextMenuActionEvent e);
    public delegate void _DHTMLSafeEvents_ShowContextMenuEventHandler(object sender, _DHTMLSafeEvents_ShowContextMenuEvent e);
    public delegate void _DHTMLEditEvents_ContextMenuActionEventHandler(object sender, _DHTMLEditEvents_ContextMenuActionEvent e);
    public delegate void _DHTMLEditEvents_ShowContextMenuEventHandler(object sender, _DHTMLEditEvents_ShowContextMenuEvent e);
}
