using System;
using Microsoft.Win32;
using System.Runtime.InteropServices;
namespace AxDHTMLEDLib
{
	#region _DHTMLEditEvents_ShowContextMenuEvent Class Declaration

	/// <summary>
	/// Event arguments for the ShowContextMenu event.
	/// </summary>	
	
	public class _DHTMLEditEvents_ShowContextMenuEvent
	{
		/// <summary>
		/// The X-position of the menu
		/// </summary>
		
		public int xPos;

		/// <summary>
		/// The Y-position of the menu
		/// </summary>
		
		public int yPos;

		/// <summary>
		/// Constructor
		/// </summary>
		public _DHTMLEditEvents_ShowContextMenuEvent(int xPos, int yPos)
		{
			this.xPos = xPos;
			this.yPos = yPos;
		}
	}

	#endregion
	
	#region _DHTMLEditEvents_ContextMenuActionEvent Class Declaration

	/// <summary>
	///  Event arguments for the clicking of a ContextMenu item.
	/// </summary>	
	
	public class _DHTMLEditEvents_ContextMenuActionEvent
	{
		/// <summary>
		/// The index of the ContextMenu item that was clicked.
		/// </summary>
		
		public int itemIndex;

		/// <summary>
		/// Constructor
		/// </summary>
		public _DHTMLEditEvents_ContextMenuActionEvent(int itemIndex)
		{
			this.itemIndex = itemIndex;
		}
	}

	#endregion
	
	#region DHTMLEditEventMulticaster Class Declaration

	/// <summary>
	/// Multicasting event source helper for DHTMLEditEvents.
	/// </summary>
	
	[ClassInterface(ClassInterfaceType.None)]
	public class AxDHTMLEditEventMulticaster : DHTMLEDLib._DHTMLEditEvents
	{
		/// <summary>
		/// Every event method below forwards to this control, which keeps the handler lists; the
		/// multicaster holds no handlers of its own.
		/// </summary>
		AxDHTMLEdit parent;

		/// <summary>
		/// Constructor
		/// </summary>
		public AxDHTMLEditEventMulticaster(AxDHTMLEdit parent)
		{
			// Null is not rejected here; a null parent makes the first incoming event throw a
			// NullReferenceException instead.
			this.parent = parent;
		}

		/// <summary>
		/// Raises the onDocumentComplete event to all registered multicast delegates.
		/// </summary>
		public virtual void DocumentComplete()
		{
			EventArgs e = new EventArgs();

			// The parent is passed as sender, so handlers see the hosting control rather than this
			// multicaster.
			parent.RaiseOnDocumentComplete(parent, e);
		}

		/// <summary>
		/// Raises the onDisplayChanged event to all registered multicast delegates.
		/// </summary>
		public virtual void DisplayChanged()
		{
			EventArgs e = new EventArgs();

			parent.RaiseOnDisplayChanged(parent, e);
		}

		/// <summary>
		/// Raises the onShowContextMenu event to all registered multicast delegates.
		/// </summary>
		public virtual void ShowContextMenu(int xPos, int yPos)
		{
			// The coordinates are passed on exactly as the component reports them, with no range
			// check or conversion.
			_DHTMLEditEvents_ShowContextMenuEvent e = new _DHTMLEditEvents_ShowContextMenuEvent(xPos, yPos);

			parent.RaiseOnShowContextMenu(parent, e);
		}

		/// <summary>
		/// Raises the onContextMenuAction event to all registered multicast delegates.
		/// </summary>
		public virtual void ContextMenuAction(int itemIndex)
		{
			// The index is not checked against any menu here; handlers must check it against the
			// items they show.
			_DHTMLEditEvents_ContextMenuActionEvent e = new _DHTMLEditEvents_ContextMenuActionEvent(itemIndex);

			parent.RaiseOnContextMenuAction(parent, e);
		}

		/// <summary>
		/// Raises the onmousedown event to all registered multicast delegates.
		/// </summary>
		public virtual void onmousedown()
		{
			// Mouse, keyboard and focus events carry only an empty EventArgs, so handlers cannot
			// learn the button, key or position from the event itself.
			EventArgs e = new EventArgs();

			parent.RaiseOnonmousedown(parent, e);
		}

		/// <summary>
		/// Raises the onmousemove event to all registered multicast delegates.
		/// </summary>
		public virtual void onmousemove()
		{
			EventArgs e = new EventArgs();

			parent.RaiseOnonmousemove(parent, e);
		}

		/// <summary>
		/// Raises the onmouseup event to all registered multicast delegates.
		/// </summary>
		public virtual void onmouseup()
		{
			EventArgs e = new EventArgs();

			parent.RaiseOnonmouseup(parent, e);
		}

		/// <summary>
		/// Raises the onmouseout event to all registered multicast delegates.
		/// </summary>
		public virtual void onmouseout()
		{
			EventArgs e = new EventArgs();

			parent.RaiseOnonmouseout(parent, e);
		}

		/// <summary>
		/// Raises the onmouseover event to all registered multicast delegates.
		/// </summary>
		public virtual void onmouseover()
		{
			EventArgs e = new EventArgs();

			parent.RaiseOnonmouseover(parent, e);
		}

		/// <summary>
		/// Raises the onclick event to all registered multicast delegates.
		/// </summary>
		public virtual void onclick()
		{
			EventArgs e = new EventArgs();

			parent.RaiseOnonclick(parent, e);
		}

		/// <summary>
		/// Raises the ondblclick event to all registered multicast delegates.
		/// </summary>
		public virtual void ondblclick()
		{
			EventArgs e = new EventArgs();

			parent.RaiseOnondblclick(parent, e);
		}

		/// <summary>
		/// Raises the onkeydown event to all registered multicast delegates.
		/// </summary>
		public virtual void onkeydown()
		{
			EventArgs e = new EventArgs();

			parent.RaiseOnonkeydown(parent, e);
		}

		/// <summary>
		/// Raises the onkeypress event to all registered multicast delegates.
		/// </summary>
		public virtual void onkeypress()
		{
			EventArgs e = new EventArgs();

			parent.RaiseOnonkeypress(parent, e);
		}

		/// <summary>
		/// Raises the onkeyup event to all registered multicast delegates.
		/// </summary>
		public virtual void onkeyup()
		{
			EventArgs e = new EventArgs();

			parent.RaiseOnonkeyup(parent, e);
		}

		/// <summary>
		/// Raises the onblur event to all registered multicast delegates.
		/// </summary>
		public virtual void onblur()
		{
			EventArgs e = new EventArgs();

			parent.RaiseOnonblur(parent, e);
		}

		/// <summary>
		/// Raises the onreadystatechange event to all registered multicast delegates.
		/// </summary>
		public virtual void onreadystatechange()
		{
			EventArgs e = new EventArgs();

			// No ready-state value is passed with this event, so handlers must read the state from
			// the control.
			parent.RaiseOnonreadystatechange(parent, e);
		}

	}
	#endregion
}
