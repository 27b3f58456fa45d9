/*
 * Declares the managed view of a native editing control so .NET code can create it, run its
 * commands, read and set its options, and receive its events through the runtime's COM interop.
 * Callers create an object through DHTMLEdit or DHTMLSafe. Their CoClass attributes send
 * construction to DHTMLEditClass or DHTMLSafeClass, and calls then go through IDHTMLEdit or
 * IDHTMLSafe members whose bodies the runtime supplies. Commands are picked by DHTMLEDITCMDID and
 * tuned by OLECMDEXECOPT, and QueryStatus reports their state as a DHTMLEDITCMDF value. The
 * control calls back through the _DHTMLEditEvents dispatch interface, and the delegates at the end
 * mirror its method signatures. No state is held here: the GUIDs, DispIds, enum values and member
 * order form the contract with the native side and must stay as declared.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace DHTMLEDLib
{
	/// <summary>
	/// Command states returned by QueryStatus, laid out as bit sets: ENABLED is 3 (1|2), LATCHED is
	/// 7 (3|4) and NINCHED is 11 (3|8). So (state &amp; DECMDF_ENABLED) == DECMDF_ENABLED is true
	/// for 3, 7 and 11 but false for 1 and 0, while an equality test against DECMDF_ENABLED misses
	/// a latched or ninched command.
	/// </summary>
	[Guid("bf82426a-b961-11d1-adc5-006008a5848c")]
	public enum DHTMLEDITCMDF
	{
		DECMDF_NOTSUPPORTED,
		DECMDF_DISABLED,
		DECMDF_ENABLED = 3,
		DECMDF_LATCHED = 7,
		DECMDF_NINCHED = 11
	}

	/// <summary>
	/// Command numbers passed to ExecCommand and QueryStatus. Only BOLD (5000) and COPY (5002) are
	/// set explicitly, and each later member is the previous one plus one: CUT is 5003,
	/// GETBLOCKFMTNAMES 5012, UNDO 5049 and PROPERTIES 5052, and 5001 has no name. Inserting,
	/// removing or reordering a member shifts every value after it, so different numbers would
	/// reach the control.
	/// </summary>
	[Guid("b23b8aa2-a8b4-11d1-adc2-006008a5848c")]
	public enum DHTMLEDITCMDID
	{
		DECMD_BOLD = 5000,
		DECMD_COPY = 5002,
		DECMD_CUT,
		DECMD_DELETE,
		DECMD_DELETECELLS,
		DECMD_DELETECOLS,
		DECMD_DELETEROWS,
		DECMD_FINDTEXT,
		DECMD_FONT,
		DECMD_GETBACKCOLOR,
		DECMD_GETBLOCKFMT,
		DECMD_GETBLOCKFMTNAMES,
		DECMD_GETFONTNAME,
		DECMD_GETFONTSIZE,
		DECMD_GETFORECOLOR,
		DECMD_HYPERLINK,
		DECMD_IMAGE,
		DECMD_INDENT,
		DECMD_INSERTCELL,
		DECMD_INSERTCOL,
		DECMD_INSERTROW,
		DECMD_INSERTTABLE,
		DECMD_ITALIC,
		DECMD_JUSTIFYCENTER,
		DECMD_JUSTIFYLEFT,
		DECMD_JUSTIFYRIGHT,
		DECMD_LOCK_ELEMENT,
		DECMD_MAKE_ABSOLUTE,
		DECMD_MERGECELLS,
		DECMD_ORDERLIST,
		DECMD_OUTDENT,
		DECMD_PASTE,
		DECMD_REDO,
		DECMD_REMOVEFORMAT,
		DECMD_SELECTALL,
		DECMD_SEND_BACKWARD,
		DECMD_BRING_FORWARD,
		DECMD_SEND_BELOW_TEXT,
		DECMD_BRING_ABOVE_TEXT,
		DECMD_SEND_TO_BACK,
		DECMD_BRING_TO_FRONT,
		DECMD_SETBACKCOLOR,
		DECMD_SETBLOCKFMT,
		DECMD_SETFONTNAME,
		DECMD_SETFONTSIZE,
		DECMD_SETFORECOLOR,
		DECMD_SPLITCELL,
		DECMD_UNDERLINE,
		DECMD_UNDO,
		DECMD_UNLINK,
		DECMD_UNORDERLIST,
		DECMD_PROPERTIES
	}

	/// <summary>
	/// Dual interface with one property, Names, exposed as a get_/set_ method pair that shares
	/// DispId 1; SpecialName marks the pair as accessors. Both directions carry a VARIANT
	/// (UnmanagedType.Struct), so the managed side sees a boxed object whose runtime type is set by
	/// the native side. FHidden hides the setter from type-library browsers, but it can still be
	/// called.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("8d91090d-b955-11d1-adc5-006008a5848c")]
	public interface IDEGetBlockFmtNamesParam
	{
		[DispId(1)]
		[SpecialName]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object get_Names();
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(1)]
		[SpecialName]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void set_Names([In][MarshalAs(UnmanagedType.Struct)] ref object pVal);
	}

	/// <summary>
	/// Full editing interface. It repeats every IDHTMLSafe member before its own because a
	/// ComImport interface takes its vtable slots from its own declaration order, not from its
	/// base. Dropping the repeats or changing their order would send early-bound calls to the wrong
	/// native slot. Beyond IDHTMLSafe it adds LoadDocument, SaveDocument, PrintDocument and
	/// BrowseMode.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	[Guid("ce04b591-2b1f-11d2-8d1e-00a0c959bc0a")]
	public interface IDHTMLEdit : IDHTMLSafe
	{
		/// <summary>
		/// Runs one command on the control. When cmdexecopt is omitted it takes
		/// OLECMDEXECOPT_DODEFAULT. pInVar carries the command's input as a VARIANT passed by
		/// reference, and the result comes back as a VARIANT boxed to object.
		/// </summary>
		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object ExecCommand([In] DHTMLEDITCMDID cmdID, [In][Optional][DefaultParameterValue(OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT)] OLECMDEXECOPT cmdexecopt, [In][Optional][MarshalAs(UnmanagedType.Struct)] ref object pInVar);

		/// <summary>
		/// Returns the command's state as a DHTMLEDITCMDF value; test it with a mask, as the enum's
		/// bit layout requires.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(3)]
		DHTMLEDITCMDF QueryStatus([In] DHTMLEDITCMDID cmdID);

		/// <summary>
		/// Both arguments are VARIANTs passed by reference, so any managed object that marshals to
		/// a VARIANT compiles here. What the control accepts is decided on the native side.
		/// </summary>
		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void SetContextMenu([In][MarshalAs(UnmanagedType.Struct)] ref object menuStrings, [In][MarshalAs(UnmanagedType.Struct)] ref object menuStates);

		[DispId(27)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void NewDocument();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(29)]
		void LoadURL([In][MarshalAs(UnmanagedType.BStr)] string url);

		/// <summary>
		/// Takes and returns a BSTR; a null managed string crosses as a null BSTR.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(31)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string FilterSourceCode([In][MarshalAs(UnmanagedType.BStr)] string sourceCodeIn);

		[DispId(32)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void Refresh();

		/// <summary>
		/// pathIn and promptUser are VARIANTs passed by reference. promptUser is marked Optional,
		/// so C# callers of this COM method may leave it out, and the runtime then passes a
		/// missing-argument value.
		/// </summary>
		[DispId(1)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void LoadDocument([In][MarshalAs(UnmanagedType.Struct)] ref object pathIn, [In][Optional][MarshalAs(UnmanagedType.Struct)] ref object promptUser);

		/// <summary>
		/// Same argument conventions as LoadDocument, including the optional promptUser.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(4)]
		void SaveDocument([In][MarshalAs(UnmanagedType.Struct)] ref object pathIn, [In][Optional][MarshalAs(UnmanagedType.Struct)] ref object promptUser);

		/// <summary>
		/// withUI is optional too; when it is omitted, the missing-argument value is passed.
		/// </summary>
		[DispId(28)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void PrintDocument([In][Optional][MarshalAs(UnmanagedType.Struct)] ref object withUI);

		/// <summary>
		/// Properties follow the methods, in the same order in IDHTMLSafe and IDHTMLEdit.
		/// </summary>
		[DispId(6)] mshtml.IHTMLDocument2 DOM { get; }
		/// <summary>
		/// These properties carry no MarshalAs. Strings cross as BSTR and bools as VARIANT_BOOL,
		/// the defaults for COM interface members.
		/// </summary>
		[DispId(17)] string DocumentHTML { get; set; }
		[DispId(7)] bool ActivateApplets { get; set; }
		[DispId(8)] bool ActivateActiveXControls { get; set; }
		[DispId(9)] bool ActivateDTCs { get; set; }
		[DispId(11)] bool ShowDetails { get; set; }
		[DispId(12)] bool ShowBorders { get; set; }
		/// <summary>
		/// Appearance and ScrollbarAppearance exchange DHTMLEDITAPPEARANCE values: 0 for flat, 1
		/// for 3D.
		/// </summary>
		[DispId(13)] DHTMLEDITAPPEARANCE Appearance { get; set; }
		[DispId(14)] bool Scrollbars { get; set; }
		[DispId(15)] DHTMLEDITAPPEARANCE ScrollbarAppearance { get; set; }
		[DispId(16)] bool SourceCodePreservation { get; set; }
		[DispId(18)] bool AbsoluteDropMode { get; set; }
		/// <summary>
		/// SnapToGridX and SnapToGridY are plain 32-bit ints; the wrapper places no range on them.
		/// </summary>
		[DispId(19)] int SnapToGridX { get; set; }
		[DispId(20)] int SnapToGridY { get; set; }
		[DispId(21)] bool SnapToGrid { get; set; }
		/// <summary>
		/// IsDirty, CurrentDocumentPath, DocumentTitle and Busy have no setter here, so managed
		/// code can read them but assigning them does not compile.
		/// </summary>
		[DispId(22)] bool IsDirty { get; }
		[DispId(23)] string CurrentDocumentPath { get; }
		[DispId(24)] string BaseURL { get; set; }
		[DispId(25)] string DocumentTitle { get; }
		[DispId(30)] bool UseDivOnCarriageReturn { get; set; }
		[DispId(33)] bool Busy { get; }
		/// <summary>
		/// BrowseMode is declared only on this interface, so code that holds just an IDHTMLSafe
		/// reference cannot reach it.
		/// </summary>
		[DispId(26)] bool BrowseMode { get; set; }
	}

	/// <summary>
	/// Base interface with the command, document and property members shared with IDHTMLEdit; it
	/// lacks LoadDocument, SaveDocument, PrintDocument and BrowseMode. The DHTMLSafe coclass
	/// interface reuses its GUID, and any change to member order here must be mirrored in
	/// IDHTMLEdit's redeclarations.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	[Guid("ce04b590-2b1f-11d2-8d1e-00a0c959bc0a")]
	public interface IDHTMLSafe
	{
		/// <summary>
		/// Signature and DispId match IDHTMLEdit.ExecCommand exactly, as the derived interface's
		/// redeclaration requires.
		/// </summary>
		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object ExecCommand([In] DHTMLEDITCMDID cmdID, [In][Optional][DefaultParameterValue(OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT)] OLECMDEXECOPT cmdexecopt, [In][Optional][MarshalAs(UnmanagedType.Struct)] ref object pInVar);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(3)]
		DHTMLEDITCMDF QueryStatus([In] DHTMLEDITCMDID cmdID);

		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void SetContextMenu([In][MarshalAs(UnmanagedType.Struct)] ref object menuStrings, [In][MarshalAs(UnmanagedType.Struct)] ref object menuStates);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(27)]
		void NewDocument();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(29)]
		void LoadURL([In][MarshalAs(UnmanagedType.BStr)] string url);

		[DispId(31)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string FilterSourceCode([In][MarshalAs(UnmanagedType.BStr)] string sourceCodeIn);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(32)]
		void Refresh();

		/// <summary>
		/// Properties follow the methods, in the same order in IDHTMLSafe and IDHTMLEdit.
		/// </summary>
		[DispId(6)] mshtml.IHTMLDocument2 DOM { get; }
		[DispId(17)] string DocumentHTML { get; set; }
		[DispId(7)] bool ActivateApplets { get; set; }
		[DispId(8)] bool ActivateActiveXControls { get; set; }
		[DispId(9)] bool ActivateDTCs { get; set; }
		[DispId(11)] bool ShowDetails { get; set; }
		[DispId(12)] bool ShowBorders { get; set; }
		[DispId(13)] DHTMLEDITAPPEARANCE Appearance { get; set; }
		[DispId(14)] bool Scrollbars { get; set; }
		[DispId(15)] DHTMLEDITAPPEARANCE ScrollbarAppearance { get; set; }
		[DispId(16)] bool SourceCodePreservation { get; set; }
		[DispId(18)] bool AbsoluteDropMode { get; set; }
		[DispId(19)] int SnapToGridX { get; set; }
		[DispId(20)] int SnapToGridY { get; set; }
		[DispId(21)] bool SnapToGrid { get; set; }
		[DispId(22)] bool IsDirty { get; }
		[DispId(23)] string CurrentDocumentPath { get; }
		[DispId(24)] string BaseURL { get; set; }
		[DispId(25)] string DocumentTitle { get; }
		[DispId(30)] bool UseDivOnCarriageReturn { get; set; }
		[DispId(33)] bool Busy { get; }
	}

	/// <summary>
	/// Execution options for ExecCommand, numbered 0 to 3 by position. DODEFAULT (0) is also the
	/// declared default of every cmdexecopt parameter. Unlike the other enums, this one carries no
	/// Guid attribute.
	/// </summary>
	public enum OLECMDEXECOPT
	{
		OLECMDEXECOPT_DODEFAULT,
		OLECMDEXECOPT_PROMPTUSER,
		OLECMDEXECOPT_DONTPROMPTUSER,
		OLECMDEXECOPT_SHOWHELP
	}

	/// <summary>
	/// The look of the control's border and scrollbars, for Appearance and ScrollbarAppearance.
	/// </summary>
	public enum DHTMLEDITAPPEARANCE
	{
		DEAPPEARANCE_FLAT,
		DEAPPEARANCE_3D
	}

	/// <summary>
	/// The interfaces each coclass is known by: its default interface with its events. The event
	/// interfaces declare no events, as all events are taken through the source interfaces.
	/// </summary>
	[ComImport]
	[Guid("ce04b591-2b1f-11d2-8d1e-00a0c959bc0a")]
	[CoClass(typeof(DHTMLEditClass))]
	public interface DHTMLEdit : IDHTMLEdit, _DHTMLEditEvents_Event
	{
	}

	/// <summary>
	/// Same pattern as DHTMLEdit, whose GUID equals IDHTMLEdit's: this interface's GUID equals
	/// IDHTMLSafe's. Writing new DHTMLSafe() or new DHTMLEdit() in C# constructs the class named by
	/// the CoClass attribute.
	/// </summary>
	[ComImport]
	[Guid("ce04b590-2b1f-11d2-8d1e-00a0c959bc0a")]
	[CoClass(typeof(DHTMLSafeClass))]
	public interface DHTMLSafe : IDHTMLSafe, _DHTMLSafeEvents_Event
	{
	}

	/// <summary>
	/// ComVisible(false) keeps this empty interface, and its DHTMLSafe counterpart, out of what is
	/// exposed to COM.
	/// </summary>
	[ComVisible(false)]
	public interface _DHTMLEditEvents_Event
	{
	}

	[ComVisible(false)]
	public interface _DHTMLSafeEvents_Event
	{
	}

	/// <summary>
	/// Dispatch-only interface the control calls back on. Because it is InterfaceIsIDispatch, calls
	/// reach a sink by DispId rather than by declaration order. The members are listed out of
	/// numeric order (onmousedown is 5, DocumentComplete is 1), so each DispId must stay as
	/// declared. PreserveSig on every member turns off HRESULT-to-exception translation.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[Guid("588D5040-CF28-11D1-8CD3-00A0C959BC0A")]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	public interface _DHTMLEditEvents
	{
		[DispId(5)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void onmousedown();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(6)]
		void onmousemove();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(7)]
		void onmouseup();

		[DispId(8)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void onmouseout();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(9)]
		void onmouseover();

		[DispId(10)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void onclick();

		[DispId(11)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void ondblclick();

		[DispId(12)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void onkeydown();

		[DispId(13)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void onkeypress();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(14)]
		void onkeyup();

		[DispId(15)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void onblur();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(16)]
		void onreadystatechange();

		/// <summary>
		/// DispIds 1 to 4 are the control's own notifications; 5 to 16 above are the mouse,
		/// keyboard, blur and ready-state ones.
		/// </summary>
		[DispId(1)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void DocumentComplete();

		[DispId(2)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void DisplayChanged();

		/// <summary>
		/// Receives the position as two ints, in the same order as
		/// _DHTMLEditEvents_ShowContextMenuEventHandler.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(3)]
		void ShowContextMenu([In] int xPos, [In] int yPos);

		/// <summary>
		/// Receives one int, itemIndex, matching _DHTMLEditEvents_ContextMenuActionEventHandler.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(4)]
		void ContextMenuAction([In] int itemIndex);
	}

	/// <summary>
	/// Wrapper class for the creatable editing coclass. Its Guid is the class ID the runtime uses
	/// to create the native object, and ClassInterface(None) stops an extra class interface from
	/// being generated. Each member is virtual extern with no body, and the runtime routes the call
	/// into COM. The ComSourceInterfaces string lists event interface names, each ended by a null
	/// character with one more null at the end, and here names only _DHTMLEditEvents.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("2d360200-fff5-11d1-8d03-00a0c959bc0a")]
	[ComSourceInterfaces("DHTMLEDLib._DHTMLEditEvents\0\0")]
	public class DHTMLEditClass : IDHTMLEdit, DHTMLEdit, _DHTMLEditEvents_Event
	{
		/// <summary>
		/// Each member keeps the DispId of the matching IDHTMLEdit member, because the class
		/// implements IDHTMLEdit and DHTMLEdit through these same declarations.
		/// </summary>
		[DispId(2)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern object ExecCommand([In] DHTMLEDITCMDID cmdID, [Optional][In][DefaultParameterValue(OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT)] OLECMDEXECOPT cmdexecopt, [In][Optional][MarshalAs(UnmanagedType.Struct)] ref object pInVar);

		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern DHTMLEDITCMDF QueryStatus([In] DHTMLEDITCMDID cmdID);

		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void SetContextMenu([In][MarshalAs(UnmanagedType.Struct)] ref object menuStrings, [In][MarshalAs(UnmanagedType.Struct)] ref object menuStates);

		[DispId(27)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void NewDocument();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(29)]
		public virtual extern void LoadURL([In][MarshalAs(UnmanagedType.BStr)] string url);

		[DispId(31)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string FilterSourceCode([In][MarshalAs(UnmanagedType.BStr)] string sourceCodeIn);

		[DispId(32)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void Refresh();

		[DispId(1)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void LoadDocument([In][MarshalAs(UnmanagedType.Struct)] ref object pathIn, [In][Optional][MarshalAs(UnmanagedType.Struct)] ref object promptUser);

		[DispId(4)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void SaveDocument([In][MarshalAs(UnmanagedType.Struct)] ref object pathIn, [In][Optional][MarshalAs(UnmanagedType.Struct)] ref object promptUser);

		[DispId(28)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void PrintDocument([In][Optional][MarshalAs(UnmanagedType.Struct)] ref object withUI);

		/// <summary>
		/// Property DispIds here must match IDHTMLEdit one for one, because these members implement
		/// that interface implicitly.
		/// </summary>
		[DispId(6)] public virtual extern mshtml.IHTMLDocument2 DOM { get; }
		[DispId(17)] public virtual extern string DocumentHTML { get; set; }
		[DispId(7)] public virtual extern bool ActivateApplets { get; set; }
		[DispId(8)] public virtual extern bool ActivateActiveXControls { get; set; }
		[DispId(9)] public virtual extern bool ActivateDTCs { get; set; }
		[DispId(11)] public virtual extern bool ShowDetails { get; set; }
		[DispId(12)] public virtual extern bool ShowBorders { get; set; }
		[DispId(13)] public virtual extern DHTMLEDITAPPEARANCE Appearance { get; set; }
		[DispId(14)] public virtual extern bool Scrollbars { get; set; }
		[DispId(15)] public virtual extern DHTMLEDITAPPEARANCE ScrollbarAppearance { get; set; }
		[DispId(16)] public virtual extern bool SourceCodePreservation { get; set; }
		[DispId(18)] public virtual extern bool AbsoluteDropMode { get; set; }
		[DispId(19)] public virtual extern int SnapToGridX { get; set; }
		[DispId(20)] public virtual extern int SnapToGridY { get; set; }
		[DispId(21)] public virtual extern bool SnapToGrid { get; set; }
		[DispId(22)] public virtual extern bool IsDirty { get; }
		[DispId(23)] public virtual extern string CurrentDocumentPath { get; }
		[DispId(24)] public virtual extern string BaseURL { get; set; }
		[DispId(25)] public virtual extern string DocumentTitle { get; }
		[DispId(30)] public virtual extern bool UseDivOnCarriageReturn { get; set; }
		[DispId(33)] public virtual extern bool Busy { get; }
		[DispId(26)] public virtual extern bool BrowseMode { get; set; }
	}

	/// <summary>
	/// Creatable wrapper for the reduced coclass. It implements IDHTMLSafe and DHTMLSafe, so it has
	/// no LoadDocument, SaveDocument, PrintDocument or BrowseMode. Its source-interface string
	/// names _DHTMLSafeEvents.
	/// </summary>
	[Guid("BF3FF9A2-AC03-40A1-BA0F-F31076325AA7")]
	[ComSourceInterfaces("DHTMLEDLib._DHTMLSafeEvents\0\0")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class DHTMLSafeClass : IDHTMLSafe, DHTMLSafe, _DHTMLSafeEvents_Event
	{
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(2)]
		public virtual extern object ExecCommand([In] DHTMLEDITCMDID cmdID, [Optional][DefaultParameterValue(OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT)][In] OLECMDEXECOPT cmdexecopt, [In][Optional][MarshalAs(UnmanagedType.Struct)] ref object pInVar);

		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern DHTMLEDITCMDF QueryStatus([In] DHTMLEDITCMDID cmdID);

		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void SetContextMenu([In][MarshalAs(UnmanagedType.Struct)] ref object menuStrings, [In][MarshalAs(UnmanagedType.Struct)] ref object menuStates);

		[DispId(27)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void NewDocument();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(29)]
		public virtual extern void LoadURL([MarshalAs(UnmanagedType.BStr)][In] string url);

		[DispId(31)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string FilterSourceCode([In][MarshalAs(UnmanagedType.BStr)] string sourceCodeIn);

		[DispId(32)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void Refresh();

		/// <summary>
		/// The property list stops at Busy, matching IDHTMLSafe, so BrowseMode cannot be reached
		/// through this class.
		/// </summary>
		[DispId(6)] public virtual extern mshtml.IHTMLDocument2 DOM { get; }
		[DispId(17)] public virtual extern string DocumentHTML { get; set; }
		[DispId(7)] public virtual extern bool ActivateApplets { get; set; }
		[DispId(8)] public virtual extern bool ActivateActiveXControls { get; set; }
		[DispId(9)] public virtual extern bool ActivateDTCs { get; set; }
		[DispId(11)] public virtual extern bool ShowDetails { get; set; }
		[DispId(12)] public virtual extern bool ShowBorders { get; set; }
		[DispId(13)] public virtual extern DHTMLEDITAPPEARANCE Appearance { get; set; }
		[DispId(14)] public virtual extern bool Scrollbars { get; set; }
		[DispId(15)] public virtual extern DHTMLEDITAPPEARANCE ScrollbarAppearance { get; set; }
		[DispId(16)] public virtual extern bool SourceCodePreservation { get; set; }
		[DispId(18)] public virtual extern bool AbsoluteDropMode { get; set; }
		[DispId(19)] public virtual extern int SnapToGridX { get; set; }
		[DispId(20)] public virtual extern int SnapToGridY { get; set; }
		[DispId(21)] public virtual extern bool SnapToGrid { get; set; }
		[DispId(22)] public virtual extern bool IsDirty { get; }
		[DispId(23)] public virtual extern string CurrentDocumentPath { get; }
		[DispId(24)] public virtual extern string BaseURL { get; set; }
		[DispId(25)] public virtual extern string DocumentTitle { get; }
		[DispId(30)] public virtual extern bool UseDivOnCarriageReturn { get; set; }
		[DispId(33)] public virtual extern bool Busy { get; }
	}

	/// <summary>
	/// One handler delegate per _DHTMLEditEvents method, with the same parameter list;
	/// ComVisible(false) keeps them managed-only. This one takes the itemIndex passed to
	/// ContextMenuAction.
	/// </summary>
	[ComVisible(false)]
	public delegate void _DHTMLEditEvents_ContextMenuActionEventHandler([In] int itemIndex);

	[ComVisible(false)]
	public delegate void _DHTMLEditEvents_DisplayChangedEventHandler();

	[ComVisible(false)]
	public delegate void _DHTMLEditEvents_DocumentCompleteEventHandler();

	/// <summary>
	/// Carries the xPos and yPos ints of ShowContextMenu. Only this delegate and the
	/// ContextMenuAction one take arguments; the rest take none.
	/// </summary>
	[ComVisible(false)]
	public delegate void _DHTMLEditEvents_ShowContextMenuEventHandler([In] int xPos, [In] int yPos);

	[ComVisible(false)]
	public delegate void _DHTMLEditEvents_onblurEventHandler();

	[ComVisible(false)]
	public delegate void _DHTMLEditEvents_onclickEventHandler();

	[ComVisible(false)]
	public delegate void _DHTMLEditEvents_ondblclickEventHandler();

	[ComVisible(false)]
	public delegate void _DHTMLEditEvents_onkeydownEventHandler();

	[ComVisible(false)]
	public delegate void _DHTMLEditEvents_onkeypressEventHandler();

	[ComVisible(false)]
	public delegate void _DHTMLEditEvents_onkeyupEventHandler();

	[ComVisible(false)]
	public delegate void _DHTMLEditEvents_onmousedownEventHandler();

	[ComVisible(false)]
	public delegate void _DHTMLEditEvents_onmousemoveEventHandler();

	[ComVisible(false)]
	public delegate void _DHTMLEditEvents_onmouseoutEventHandler();

	[ComVisible(false)]
	public delegate void _DHTMLEditEvents_onmouseoverEventHandler();

	[ComVisible(false)]
	public delegate void _DHTMLEditEvents_onmouseupEventHandler();

	/// <summary>
	/// Handler for onreadystatechange (DispId 16), the last of 16 delegates, one for each event
	/// method.
	/// </summary>
	[ComVisible(false)]
	public delegate void _DHTMLEditEvents_onreadystatechangeEventHandler();
}
