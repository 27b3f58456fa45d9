namespace DHTMLEDLib
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// Defines an event handler for DHTMLSafe.
    /// </summary>
    [Guid("D1FC78E8-B380-11D1-ADC5-006008A5848C")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface _DHTMLSafeEvents
    {
        /// <summary>
        /// __DISPID_DOCUMENTCOMPLETE
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void DocumentComplete();

        /// <summary>
        /// __DISPID_DISPLAYCHANGED
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void DisplayChanged();

        /// <summary>
        /// __DISPID_SHOWCONTEXTMENU
        /// </summary>
        /// <param name="xPos">
        /// [in] int xPos
        /// </param>
        /// <param name="yPos">
        /// [in] int yPos
        /// </param>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void ShowContextMenu([In] int xPos, [In] int yPos);
        
        /// <summary>
        /// __DISPID_CONTEXTMENUACTION
        /// </summary>
        /// <param name="itemIndex">
        /// [in] int itemIndex
        /// </param>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void ContextMenuAction([In] int itemIndex);

        /// <summary>
        /// __DISPID_ONMOUSEDOWN
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void onmousedown();

        /// <summary>
        /// __DISPID_ONMOUSEMOVE
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void onmousemove();
        
        /// <summary>
        /// __DISPID_ONMOUSEUP
        /// </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void onmouseup();

        /// <summary>
        /// __DISPID_ONMOUSEOUT
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void onmouseout();

        /// <summary>
        /// __DISPID_ONMOUSEOVER
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void onmouseover();

        /// <summary>
        /// __DISPID_ONCLICK
        /// </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void onclick();

        /// <summary>
        /// __DISPID_ONDBLCLICK
        /// </summary>
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void ondblclick();

        /// <summary>
        /// __DISPID_ONKEYDOWN
        /// </summary>
        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void onkeydown();

        /// <summary>
        /// __DISPID_ONKEYPRESS
        /// </summary>
        [DispId(13)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void onkeypress();

        /// <summary>
        /// __DISPID_ONKEYUP
        /// </summary>
        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void onkeyup();

        /// <summary>
        /// __DISPID_ONBLUR
        /// </summary>
        [DispId(15)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void onblur();

        /// <summary>
        /// __DISPID_ONREADYSTATECHANGE
        /// </summary>
        [DispId(16)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void onreadystatechange();
    }
    
    /// <summary>
    /// Represents the method that handles the ContextMenuAction event of DHTMLSafe.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DHTMLSafeEvents_ContextMenuActionEventHandler([In] int itemIndex);

    /// <summary>
    /// Represents the method that handles the DisplayChanged event of DHTMLSafe.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DHTMLSafeEvents_DisplayChangedEventHandler();

    /// <summary>
    /// Represents the method that handles the DocumentComplete event of DHTMLSafe.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DHTMLSafeEvents_DocumentCompleteEventHandler();

    /// <summary>
    /// Represents the method that handles the ShowContextMenu event of DHTMLSafe.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DHTMLSafeEvents_ShowContextMenuEventHandler([In] int xPos, [In] int yPos);

    /// <summary>
    /// Represents the method that handles the onblur event of DHTMLSafe.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DHTMLSafeEvents_onblurEventHandler();

    /// <summary>
    /// Represents the method that handles the onclick event of DHTMLSafe.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DHTMLSafeEvents_onclickEventHandler();

    /// <summary>
    /// Represents the method that handles the ondblclick event of DHTMLSafe.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DHTMLSafeEvents_ondblclickEventHandler();

    /// <summary>
    /// Represents the method that handles the onkeydown event of DHTMLSafe.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DHTMLSafeEvents_onkeydownEventHandler();

    /// <summary>
    /// Represents the method that handles the onkeypress event of DHTMLSafe.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DHTMLSafeEvents_onkeypressEventHandler();

    /// <summary>
    /// Represents the method that handles the onkeyup event of DHTMLSafe.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DHTMLSafeEvents_onkeyupEventHandler();

    /// <summary>
    /// Represents the method that handles the onmousedown event of DHTMLSafe.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DHTMLSafeEvents_onmousedownEventHandler();

    /// <summary>
    /// Represents the method that handles the onmousemove event of DHTMLSafe.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DHTMLSafeEvents_onmousemoveEventHandler();

    /// <summary>
    /// Represents the method that handles the onmouseout event of DHTMLSafe.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DHTMLSafeEvents_onmouseoutEventHandler();
    
    /// <summary>
    /// Represents the method that handles the onmouseover event of DHTMLSafe.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DHTMLSafeEvents_onmouseoverEventHandler();

    /// <summary>
    /// Represents the method that handles the onmouseup event of DHTMLSafe.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DHTMLSafeEvents_onmouseupEventHandler();

    /// <summary>
    /// Represents the method that handles the onreadystatechange event of DHTMLSafe.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DHTMLSafeEvents_onreadystatechangeEventHandler();
}
