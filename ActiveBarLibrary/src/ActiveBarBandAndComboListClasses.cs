/*
 * Declares managed COM interop wrappers for a toolbar control library. ActiveBarClass, BandClass,
 * BandsClass and ComboListClass are ComImport classes whose extern members have no managed body,
 * so the runtime forwards each call to the COM object created from the class Guid. ActiveBarClass
 * exposes Bands and Tools objects, and the Bands collection hands out Band interfaces that
 * BandClass implements. Enumeration over Bands is bridged from COM to IEnumerator by a custom
 * marshaler, and ActiveBarClass events are raised by the COM object through the source interface
 * named on the class. The enums supply values for properties such as Flags, DockingArea and
 * ColorDepth.
 */
using System;
using System.Collections;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using stdole;

namespace ActiveBarLibrary
{
	/// <summary>
	/// The top-level control wrapper, marked creatable, licensed and a control in its type-library
	/// flags. The ComSourceInterfaces string names IActiveBarEvents as the event source, and its
	/// trailing null characters end the interface list that the attribute parses.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
	[ComSourceInterfaces("ActiveBarLibrary.IActiveBarEvents\0\0")]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("E4F874A0-56ED-11D0-9C43-00A0C90F29FC")]
	public class ActiveBarClass : IActiveBar, ActiveBar, IActiveBarEvents_Event
	{

		// Properties the wrapper reads and writes; Font, picture and ControlFont are the get/putref
		// halves of the let_ methods below.
		[DispId(-512)]
		public virtual extern StdFont Font { get; set; }
		[DispId(-523)]
		public virtual extern StdPicture picture { get; set; }
		[DispId(142)]
		public virtual extern StdFont ControlFont { get; set; }
		/// <summary>
		/// Read-only: callers cannot swap the collection, only work through it with Item, Add,
		/// Remove and the other BandsClass members.
		/// </summary>
		[DispId(131)]
		public virtual extern Bands Bands { get; }
		[DispId(39)]
		public virtual extern bool DisplayToolTips { get; set; }
		[DispId(40)]
		public virtual extern bool DisplayKeysInToolTip { get; set; }
		[DispId(67)]
		public virtual extern Tools Tools { get; }
		[DispId(89)]
		public virtual extern Band ActiveBand { get; }
		/// <summary>
		/// Takes a BitDepth value, which is a bits-per-pixel count rather than a sequential index.
		/// </summary>
		[DispId(115)]
		public virtual extern BitDepth ColorDepth { get; set; }
		[DispId(119)]
		public virtual extern string DataPath { get; set; }
		[DispId(126)]
		public virtual extern MenuFontStyles MenuFontStyle { get; set; }
		[DispId(128)]
		public virtual extern string LocaleString { get; set; }
		/// <summary>
		/// Colors travel as unsigned 32-bit values and are passed to the COM object as given.
		/// </summary>
		[DispId(-501)]
		public virtual extern uint BackColor { get; set; }
		[DispId(-513)]
		public virtual extern uint ForeColor { get; set; }
		[DispId(132)]
		public virtual extern uint HighlightColor { get; set; }
		[DispId(133)]
		public virtual extern uint ShadowColor { get; set; }
		[DispId(140)]
		public virtual extern int Palette { get; set; }
		[DispId(161)]
		public virtual extern bool UseHooks { get; set; }

		/// <summary>
		/// Each event is extern. Subscribing connects the handler to the COM object's
		/// IActiveBarEvents source named on the class, and the COM object, not managed code, raises
		/// it.
		/// </summary>
		public virtual extern event IActiveBarEvents_PageChangeEventHandler PageChange;
		public virtual extern event IActiveBarEvents_KeyUpEventHandler KeyUp;
		public virtual extern event IActiveBarEvents_KeyDownEventHandler KeyDown;
		public virtual extern event IActiveBarEvents_PreCustomizeMenuEventHandler PreCustomizeMenu;
		public virtual extern event IActiveBarEvents_MenuItemExitEventHandler MenuItemExit;
		public virtual extern event IActiveBarEvents_MenuItemEnterEventHandler MenuItemEnter;
		public virtual extern event IActiveBarEvents_MouseExitEventHandler MouseExit;
		public virtual extern event IActiveBarEvents_MouseEnterEventHandler MouseEnter;
		public virtual extern event IActiveBarEvents_DataReadyEventHandler DataReady;
		public virtual extern event IActiveBarEvents_PreSysMenuEventHandler PreSysMenu;
		public virtual extern event IActiveBarEvents_ErrorEventHandler Error;
		public virtual extern event IActiveBarEvents_BandResizeEventHandler BandResize;
		public virtual extern event IActiveBarEvents_BandMoveEventHandler BandMove;
		public virtual extern event IActiveBarEvents_LostFocusEventHandler LostFocus;
		public virtual extern event IActiveBarEvents_GotFocusEventHandler GotFocus;
		public virtual extern event IActiveBarEvents_DblClickEventHandler DblClick;
		public virtual extern event IActiveBarEvents_BandCloseEventHandler BandClose;
		public virtual extern event IActiveBarEvents_BandOpenEventHandler BandOpen;
		public virtual extern event IActiveBarEvents_TextChangeEventHandler TextChange;
		public virtual extern event IActiveBarEvents_ComboSelChangeEventHandler ComboSelChange;
		public virtual extern event IActiveBarEvents_ComboDropEventHandler ComboDrop;
		public virtual extern event IActiveBarEvents_NewToolbarEventHandler NewToolbar;
		public virtual extern event IActiveBarEvents_ResetEventHandler Reset;
		public virtual extern event IActiveBarEvents_ClickEventHandler Click;

		/// <summary>
		/// let_Font shares DispId -512 with the Font property: let_ assigns by value (property put),
		/// the property setter by reference (property putref). Keep them on the same DispId or
		/// late-bound callers reach different members.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[SpecialName]
		[DispId(-512)]
		[TypeLibFunc(TypeLibFuncFlags.FBindable)]
		public virtual extern void let_Font([MarshalAs(UnmanagedType.Interface)][In] StdFont retval);

		/// <summary>
		/// By-value counterpart of the picture setter on DispId -523. It follows the same pairing
		/// rule as let_Font.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[SpecialName]
		[DispId(-523)]
		[TypeLibFunc(TypeLibFuncFlags.FBindable)]
		public virtual extern void let_picture([MarshalAs(UnmanagedType.Interface)][In] StdPicture retval);

		/// <summary>
		/// Unlike let_Font and let_picture, this put method carries no FBindable flag.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[SpecialName]
		[DispId(142)]
		public virtual extern void let_ControlFont([MarshalAs(UnmanagedType.Interface)][In] StdFont retval);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(38)]
		public virtual extern void RecalcLayout();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(90)]
		public virtual extern void Customize();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(91)]
		public virtual extern void ReleaseFocus();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(95)]
		public virtual extern void Attach();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(96)]
		public virtual extern void Detach();

		/// <summary>
		/// Key code and shift state cross to COM as 16-bit shorts, and the bool result comes
		/// straight back from the COM object. OnKeyUp below uses the same argument layout.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(98)]
		public virtual extern bool OnKeyDown([In] short KeyCode, [In] short Shift);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(99)]
		public virtual extern bool OnKeyUp([In] short KeyCode, [In] short Shift);

		/// <summary>
		/// save and Load take the same pair of BSTR arguments, a file name and a band name.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(107)]
		public virtual extern void save([MarshalAs(UnmanagedType.BStr)][In] string FileName, [MarshalAs(UnmanagedType.BStr)][In] string BandName);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(108)]
		public virtual extern void Load([MarshalAs(UnmanagedType.BStr)][In] string FileName, [MarshalAs(UnmanagedType.BStr)][In] string BandName);

		/// <summary>
		/// The layout data comes back as a VARIANT boxed in object. SetLayoutData takes the same
		/// VARIANT shape by ref, so a value from this call can be handed to it without conversion.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(109)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetLayoutData([MarshalAs(UnmanagedType.BStr)][In] string BandName);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(110)]
		public virtual extern void SetLayoutData([MarshalAs(UnmanagedType.BStr)][In] string BandName, [MarshalAs(UnmanagedType.Struct)][In] ref object Data);

		[DispId(-552)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void About();

		/// <summary>
		/// The window handle is marshaled as a 32-bit int through the OLE_HANDLE alias, where
		/// Attach takes no handle at all.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(124)]
		public virtual extern void AttachEx([ComAliasName("stdole.OLE_HANDLE")][In] int hWnd);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(137)]
		public virtual extern void Refresh();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(159)]
		public virtual extern void OnSysColorChanged();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(162)]
		public virtual extern void ResetHooks();
	}

	/// <summary>
	/// Wrapper for a single band. BandsClass.Item and Add return the Band interface, which this
	/// class implements.
	/// </summary>
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("2ACF56E1-56F1-11D0-9C43-00A0C90F29FC")]
	public class BandClass : IBand, Band
	{
		/// <summary>
		/// Clone and CopyTo are hidden from type-library browsers by FHidden but remain callable
		/// from managed code.
		/// </summary>
		[DispId(51)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Band Clone();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(52)]
		public virtual extern void CopyTo([MarshalAs(UnmanagedType.Interface)][In] Band pBand);

		/// <summary>
		/// The DSG members are hidden helpers that take coordinates or a device-context handle and
		/// return their results through out parameters. For example, this one fills w and h from
		/// the dx, dy and bandType inputs.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(53)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void DSGGetSize([In] int dx, [In] int dy, [In] int bandType, out int w, out int h);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(54)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void DSGDraw([ComAliasName("stdole.OLE_HANDLE")][In] int hdc, [In] int x, [In] int y, [In] int w, [In] int h);

		/// <summary>
		/// Its dropIndex and direction outputs have the same names and types as the last two
		/// parameters of DSGSetDropLoc, so they can be passed straight on.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(65)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void DSGCalcDropIndex([In] int x, [In] int y, out int dropIndex, out int direction);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(63)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void DSGInsertTool([In] int Index, [MarshalAs(UnmanagedType.Interface)][In] Tool pTool);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(61)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void DSGCalcHit([In] int x, [In] int y, out int Index);

		[DispId(64)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void DSGDrawSelection([ComAliasName("stdole.OLE_HANDLE")][In] int hdc, [In] int x, [In] int y, [In] int width, [In] int Index);

		/// <summary>
		/// The stream is marshaled as a raw IUnknown, so any COM object is accepted here without a
		/// managed type check, and the bool save flag travels alongside it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(66)]
		public virtual extern void Exchange([MarshalAs(UnmanagedType.IUnknown)][In] object pStream, [In] bool save);

		[DispId(74)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void TrackPopup([In] int x, [In] int y);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(97)]
		public virtual extern void DSGSetDropLoc([ComAliasName("stdole.OLE_HANDLE")][In] int hdc, [In] int x, [In] int y, [In] int w, [In] int h, [In] int dropIndex, [In] int direction);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(-550)]
		public virtual extern void Refresh();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(113)]
		public virtual extern void DSGCalcHitEx([In] int x, [In] int y, out int pHit);

		/// <summary>
		/// Adds four bounding values to the x and y of TrackPopup and, unlike TrackPopup, returns a
		/// bool from the COM object.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(156)]
		public virtual extern bool TrackPopupEx([In] int x, [In] int y, [In] int Left, [In] int Top, [In] int right, [In] int bottom);

		/// <summary>
		/// These properties carry no DispId attribute in this class, unlike the ActiveBarClass
		/// properties.
		/// </summary>
		public virtual extern Tools Tools { get; }
		public virtual extern bool DisplayHandles { get; set; }
		public virtual extern DockingArea DockingArea { get; set; }
		public virtual extern bool Wrappable { get; set; }
		/// <summary>
		/// Flags takes BandFlags bits combined with OR, e.g. DDBFDockTop | DDBFFloat = 1 + 16 = 17.
		/// </summary>
		public virtual extern BandFlags Flags { get; set; }
	}

	/// <summary>
	/// Each member is a distinct power of two, so values can be OR-ed together. There is no [Flags]
	/// attribute, so ToString on a combination such as 1 | 2 | 16 prints the number 19 rather than
	/// member names.
	/// </summary>
	[Guid("19D89EF1-5919-11D0-9C46-00A0C90F29FC")]
	public enum BandFlags
	{
		DDBFDockTop = 1,
		DDBFDockBottom = 2,
		DDBFDockLeft = 4,
		DDBFDockRight = 8,
		DDBFFloat = 16,
		DDBFCustomize = 32,
		DDBFHide = 64,
		DDBFDetach = 128,
		DDBFFixed = 256,
		DDBFStretch = 512,
		DDBFCenterPopup = 1024
	}

	/// <summary>
	/// Sequential values 0 to 2, not bits, so they name one band type and must not be combined.
	/// </summary>
	[Guid("19D89EF4-5919-11D0-9C46-00A0C90F29FC")]
	public enum BandTypes
	{
		DDBTNormal = 0,
		DDBTMenuBar = 1,
		DDBTPopup = 2
	}

	/// <summary>
	/// DispId 0 is the COM default-value member, and DefaultMember points reflection-based callers
	/// at Item. IEnumerable lets managed code iterate the bands with foreach.
	/// </summary>
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("A5A2D820-59D0-11D0-9C48-00A0C90F29FC")]
	[DefaultMember("Item")]
	public class BandsClass : IBands, Bands, IEnumerable
	{
		/// <summary>
		/// The index travels as a VARIANT passed by ref, so the caller picks its type and the COM
		/// object decides how to interpret it.
		/// </summary>
		[DispId(0)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Band Item([MarshalAs(UnmanagedType.Struct)][In] ref object Index);

		/// <summary>
		/// The count comes back as a short, so it cannot exceed 32767.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1)]
		public virtual extern short Count();

		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Band Add([MarshalAs(UnmanagedType.BStr)][In] string Name);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(3)]
		public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)][In] ref object Index);

		[DispId(68)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void RemoveAll();

		/// <summary>
		/// Takes a plain int position, unlike the VARIANT index of Item and Remove.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(70)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void InsertBand([In] int Index, [MarshalAs(UnmanagedType.Interface)][In] Band pBand);

		/// <summary>
		/// DispId -4 is the standard COM enumerator member. The custom marshaler wraps the returned
		/// COM enumerator as an IEnumerator, which is what makes foreach over BandsClass work.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public virtual extern IEnumerator GetEnumerator();
	}

	/// <summary>
	/// Each value is a bit count per pixel. 4 bits give 2^4 = 16 colors and 8 bits give 256, while
	/// 16 and 24 name the high-color and true-color depths.
	/// </summary>
	public enum BitDepth
	{
		DD16Colors = 4,
		DD256Colors = 8,
		DD16BitColors = 16,
		DD24BitColors = 24
	}

	/// <summary>
	/// Sequential values 0 to 5, one choice each, so they are not meant to be OR-ed.
	/// </summary>
	[Guid("FED621D6-59B0-11D0-9C47-00A0C90F29FC")]
	public enum CaptionPositions
	{
		DDCPStandard = 0,
		DDCPLeft = 1,
		DDCPRight = 2,
		DDCPAbove = 3,
		DDCPBelow = 4,
		DDCPCenter = 5
	}

	/// <summary>
	/// Wrapper for a list of string entries; it returns them as strings, and Count reports their
	/// number as a short.
	/// </summary>
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("1CEC1F22-87AF-11D0-9CAD-00A0C90F29FC")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class ComboListClass : IComboList, ComboList
	{
		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void AddItem([MarshalAs(UnmanagedType.BStr)][In] string Name);

		/// <summary>
		/// Remove takes a VARIANT index by ref, like Item, while InsertItem below takes a plain
		/// int.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(3)]
		public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)][In] ref object Index);

		/// <summary>
		/// Returns the entry text as a BSTR marshaled to a managed string.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(0)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string Item([MarshalAs(UnmanagedType.Struct)][In] ref object Index);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(101)]
		public virtual extern void Clear();

		[DispId(117)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short Count();

		/// <summary>
		/// Inserts the name at an int position, unlike the VARIANT index of Item and Remove.
		/// </summary>
		[DispId(121)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void InsertItem([In] int Index, [MarshalAs(UnmanagedType.BStr)][In] string Name);
	}

	/// <summary>
	/// Distinct bits like BandFlags. The first five values match the BandFlags dock and float bits,
	/// but DDDAPopup = 32 equals DDBFCustomize, so casting between the two enums mixes up meanings.
	/// </summary>
	[Guid("19D89EF2-5919-11D0-9C46-00A0C90F29FC")]
	public enum DockingArea
	{
		DDDATop = 1,
		DDDABottom = 2,
		DDDALeft = 4,
		DDDARight = 8,
		DDDAFloat = 16,
		DDDAPopup = 32
	}
}
