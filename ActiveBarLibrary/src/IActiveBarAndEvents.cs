/*
 * Declares the managed side of a COM control that exposes bands and tools. IActiveBar is the
 * interface the host calls to set fonts, colours and display options, reach the Bands and Tools
 * collections, attach to a window, save, load and exchange layout data, and trigger re-layout.
 * IActiveBarEvents is the outgoing interface through which the component reports tool clicks, band
 * changes, focus, mouse, key, page and error events. Each of its 24 events has a delegate below
 * with the same parameters. Neither interface has a managed body: the runtime routes every call to
 * the COM object by the Guid and DispIds given here, so these values must match the component
 * exactly.
 */
using System;

namespace ActiveBarLibrary {
    /// <summary>
    /// ComImport makes IActiveBar a view of an object the component implements, not something
    /// managed code implements. With no InterfaceType attribute it is treated as dual, so
    /// early-bound calls use vtable slots in the order the members are declared here. Inserting,
    /// removing or reordering a member shifts every later slot and sends calls to the wrong native
    /// method. The Guid must equal the interface ID the component answers to, or casting the COM
    /// object to IActiveBar throws InvalidCastException.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImport]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute((Int16)(4160))]
    [global::System.Runtime.InteropServices.GuidAttribute("E4F874A1-56ED-11D0-9C43-00A0C90F29FC")]
    public interface IActiveBar {

        // Properties the wrapper reads and writes; Font, picture and ControlFont are the get/putref
        // halves of the let_ methods below.
        [global::System.Runtime.InteropServices.DispIdAttribute(-512)]
        stdole.StdFont Font { get; set; }
        /// <summary>
        /// Like Font, picture is typed with the stdole interop types, so any project that touches
        /// these properties needs a reference to that assembly as well as to this one.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-523)]
        stdole.StdPicture picture { get; set; }
        /// <summary>
        /// ControlFont has its own DispId, 142, separate from Font's -512, so the component can
        /// keep the two fonts apart; changing one does not go through the other's accessors.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(142)]
        stdole.StdFont ControlFont { get; set; }
        /// <summary>
        /// Bands has only a getter, so assigning to it does not compile. Each read crosses into the
        /// component and returns a runtime wrapper around its collection object rather than a
        /// managed copy.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(131)]
        Bands Bands { get; }
        /// <summary>
        /// With no MarshalAs, a bool on a COM interface travels as a VARIANT_BOOL, so true reaches
        /// the component as -1 and false as 0, not as 1 and 0.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(39)]
        bool DisplayToolTips { get; set; }
        /// <summary>
        /// DisplayKeysInToolTip is a separate flag from DisplayToolTips, with its own DispId;
        /// setting one does not set the other through this interface.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(40)]
        bool DisplayKeysInToolTip { get; set; }
        /// <summary>
        /// Tools is read-only like Bands; the returned object lives in the component, and reading
        /// it again makes another cross-boundary call.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(67)]
        Tools Tools { get; }
        /// <summary>
        /// ActiveBand is get-only and returns a Band wrapper. Which band it refers to is decided
        /// inside the component, not by anything in this interface.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(89)]
        Band ActiveBand { get; }
        /// <summary>
        /// BitDepth is an enum, so its value is marshaled as its underlying integer. The enum
        /// members must keep the numeric values the component expects, or the wrong depth is set
        /// with no error on the managed side.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(115)]
        BitDepth ColorDepth { get; set; }
        /// <summary>
        /// Strings on this interface marshal as BSTRs by default, so DataPath needs no MarshalAs to
        /// match the component's string type.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(119)]
        string DataPath { get; set; }
        /// <summary>
        /// MenuFontStyles, like BitDepth, crosses as a plain integer, so only the numeric values of
        /// its members matter to the component, not their names.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(126)]
        MenuFontStyles MenuFontStyle { get; set; }
        /// <summary>
        /// LocaleString is another default-marshaled BSTR property, read and written in the same
        /// way as DataPath.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(128)]
        string LocaleString { get; set; }
        /// <summary>
        /// Colours are typed uint, so a value with the high bit set, such as 0x80000000, is carried
        /// unchanged. Declared as int, that same value would read back as -2147483648.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-501)]
        uint BackColor { get; set; }
        /// <summary>
        /// ForeColor uses the same unsigned 32-bit colour form as BackColor, so a value read from
        /// one can be written to the other without conversion.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(-513)]
        uint ForeColor { get; set; }
        /// <summary>
        /// HighlightColor and ShadowColor take the same uint colour form as BackColor and ForeColor
        /// but carry component-defined DispIds instead of negative ones.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(132)]
        uint HighlightColor { get; set; }
        [global::System.Runtime.InteropServices.DispIdAttribute(133)]
        uint ShadowColor { get; set; }
        /// <summary>
        /// Palette is a signed int, unlike the uint colour properties, so values here are not
        /// interchangeable with them without a cast.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(140)]
        int Palette { get; set; }
        /// <summary>
        /// UseHooks is a VARIANT_BOOL property like DisplayToolTips. ResetHooks further down is a
        /// separate call with its own DispId, and this interface does not tie the two together.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(161)]
        bool UseHooks { get; set; }

        /// <summary>
        /// let_ is the by-value property put for the font. It shares DispId -512 with the Font property
        /// (get and by-reference put), and they differ only in how the argument is
        /// passed.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.CompilerServices.SpecialName()]
        [global::System.Runtime.InteropServices.DispIdAttribute(-512)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute((Int16)(4))]
        void let_Font([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] stdole.StdFont retval);
        
        /// <summary>
        /// let_picture mirrors let_Font for the picture property under DispId -523, and takes the
        /// picture as an In interface reference.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.CompilerServices.SpecialName()]
        [global::System.Runtime.InteropServices.DispIdAttribute(-523)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute((Int16)(4))]
        void let_picture([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] stdole.StdPicture retval);
        
        /// <summary>
        /// let_ControlFont is the by-value put for ControlFont and shares DispId 142 with it. It
        /// differs from let_Font and let_picture only in the attributes it carries, not in how the
        /// font is passed.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.CompilerServices.SpecialName()]
        [global::System.Runtime.InteropServices.DispIdAttribute(142)]
        void let_ControlFont([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] stdole.StdFont retval);
        
        /// <summary>
        /// Each method here is an InternalCall with no body; the runtime forwards it to the
        /// component. Because PreserveSig is absent, the native method returns an HRESULT, and a
        /// failing one is turned into an exception such as COMException at the call site.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(38)]
        void RecalcLayout();
        
        /// <summary>
        /// Customize takes no arguments; whatever it shows or changes happens inside the component,
        /// and failure comes back only as an exception.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(90)]
        void Customize();
        
        /// <summary>
        /// ReleaseFocus, like Customize, is a bare call with no arguments and no return value
        /// beyond the hidden HRESULT.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(91)]
        void ReleaseFocus();
        
        /// <summary>
        /// Attach and Detach take no window argument. AttachEx further down is the form that passes
        /// a window handle explicitly.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(95)]
        void Attach();
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(96)]
        void Detach();
        
        /// <summary>
        /// The bool result is the native method's hidden out-parameter, marshaled as VARIANT_BOOL.
        /// KeyCode and Shift are 16-bit, so a key value above 32767 cannot be passed without
        /// wrapping to a negative short.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(98)]
        bool OnKeyDown([global::System.Runtime.InteropServices.In] short KeyCode, [global::System.Runtime.InteropServices.In] short Shift);
        
        /// <summary>
        /// OnKeyUp has the same shape and marshaling as OnKeyDown: two shorts in and a VARIANT_BOOL
        /// result out, with a different DispId.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(99)]
        bool OnKeyUp([global::System.Runtime.InteropServices.In] short KeyCode, [global::System.Runtime.InteropServices.In] short Shift);
        
        /// <summary>
        /// save keeps the lower-case name it has in the component. Both FileName and BandName are
        /// sent as BSTRs, and the order of the two arguments must match the native declaration.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(107)]
        void save([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string BandName);
        
        /// <summary>
        /// Load takes the same two BSTR arguments in the same order as save, so the same FileName
        /// and BandName pair can be passed to both.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(108)]
        void Load([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string BandName);
        
        /// <summary>
        /// UnmanagedType.Struct on an object return means the result is a VARIANT. The managed type
        /// you get depends on what the component puts in it; for example, a VARIANT holding an
        /// array of bytes arrives as byte[].
        /// </summary>
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(109)]
        object GetLayoutData([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string BandName);
        
        /// <summary>
        /// Data is also a VARIANT, passed by reference, so the caller needs a variable. One example
        /// round trip is object data = bar.GetLayoutData(name); bar.SetLayoutData(name, ref data);
        /// where both calls use the same BandName.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(110)]
        void SetLayoutData([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string BandName, [global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Data);
        
        /// <summary>
        /// About takes no arguments and returns nothing but the hidden HRESULT.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(-552)]
        void About();
        
        /// <summary>
        /// hWnd is declared as a 32-bit int, so a handle held as IntPtr has to be converted to int
        /// before it can be passed here.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(124)]
        void AttachEx([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.ComAliasName("stdole.OLE_HANDLE")] int hWnd);
        
        /// <summary>
        /// Refresh, OnSysColorChanged and ResetHooks are argument-less calls, each with its own
        /// DispId; none of them returns a value.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(137)]
        void Refresh();
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(159)]
        void OnSysColorChanged();
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(162)]
        void ResetHooks();
    }
    
    /// <summary>
    /// IActiveBarEvents is the interface the component calls into when it raises events, so here
    /// the direction is reversed. The component invokes members by DispId, so each DispId below
    /// must equal the component's event ID. The parameter lists must also match the component's
    /// argument types exactly, or the call into the managed handler fails.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImport]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute((Int16)(4096))]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute((Int16)(2))]
    [global::System.Runtime.InteropServices.GuidAttribute("E4F874A2-56ED-11D0-9C43-00A0C90F29FC")]
    public interface IActiveBarEvents {
        /// <summary>
        /// PreserveSig keeps each event signature as written, with no HRESULT-to-exception
        /// rewriting. Because every event returns void, a handler has no return value through which
        /// to answer the component.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(71)]
        void Click([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] Tool Tool);

        /// <summary>
        /// Reset identifies the band only by its name as a BSTR, not by a Band object, unlike
        /// BandOpen, BandClose, BandMove and BandResize.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(76)]
        void Reset([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string BandName);
        
        /// <summary>
        /// NewToolbar passes a ReturnString object as an interface reference, so the handler works
        /// with the component's object rather than a string copy.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(77)]
        void NewToolbar([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ReturnString Name);
        
        /// <summary>
        /// ComboDrop, ComboSelChange and TextChange all pass the Tool involved as an In interface
        /// reference; the events differ only in DispId.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(78)]
        void ComboDrop([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] Tool Tool);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(79)]
        void ComboSelChange([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] Tool Tool);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(80)]
        void TextChange([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] Tool Tool);
        
        /// <summary>
        /// BandOpen and BandClose spell the Band type with a global:: prefix, since the parameter
        /// has the same name as its type.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(81)]
        void BandOpen([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Band Band);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(82)]
        void BandClose([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Band Band);
        
        /// <summary>
        /// DblClick has the same single Tool argument as Click, but a different DispId, 83 against
        /// 71.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(83)]
        void DblClick([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] Tool Tool);
        
        /// <summary>
        /// GotFocus and LostFocus are paired events, each passing the Tool whose focus changed.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(85)]
        void GotFocus([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] Tool Tool);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(86)]
        void LostFocus([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] Tool Tool);
        
        /// <summary>
        /// BandMove and BandResize have the same Band-only signature as BandOpen and BandClose, so
        /// one handler method can serve all four.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(87)]
        void BandMove([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Band Band);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(88)]
        void BandResize([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Band Band);
        
        /// <summary>
        /// Error passes seven arguments in a fixed order: a short Number, a ReturnString
        /// Description, an int Scode, BSTR Source and HelpFile, an int HelpContext, and a
        /// ReturnBool CancelDisplay. CancelDisplay is the only event argument here marked both In
        /// and Out.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(111)]
        void Error([global::System.Runtime.InteropServices.In] short Number, [global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ReturnString Description, [global::System.Runtime.InteropServices.In] int Scode, [global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Source, [global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string HelpFile, [global::System.Runtime.InteropServices.In] int HelpContext, [global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.Out, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ReturnBool CancelDisplay);
        
        /// <summary>
        /// PreSysMenu passes the Band involved, using the same Band-only shape as the other band
        /// events.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(112)]
        void PreSysMenu([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Band Band);
        
        /// <summary>
        /// DataReady is the only event with no arguments at all.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(120)]
        void DataReady();
        
        /// <summary>
        /// MouseEnter and MouseExit, like MenuItemEnter and MenuItemExit below, pass just the Tool
        /// concerned.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(122)]
        void MouseEnter([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] Tool Tool);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(123)]
        void MouseExit([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] Tool Tool);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(129)]
        void MenuItemEnter([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] Tool Tool);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(130)]
        void MenuItemExit([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] Tool Tool);
        
        /// <summary>
        /// PreCustomizeMenu passes a ReturnBool named Cancel as an interface reference, the same
        /// object type that Error passes as CancelDisplay.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(135)]
        void PreCustomizeMenu([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ReturnBool Cancel);
        
        /// <summary>
        /// KeyDown and KeyUp carry the same two shorts as IActiveBar.OnKeyDown and OnKeyUp, but
        /// return nothing.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(-602)]
        void KeyDown([global::System.Runtime.InteropServices.In] short KeyCode, [global::System.Runtime.InteropServices.In] short Shift);
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(-604)]
        void KeyUp([global::System.Runtime.InteropServices.In] short KeyCode, [global::System.Runtime.InteropServices.In] short Shift);
        
        /// <summary>
        /// PageChange is the one event parameter with no In attribute; its delegate repeats that
        /// exactly, and the two must stay in step.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(160)]
        void PageChange([global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] Page Page);
    }
    
    /// <summary>
    /// The event delegates are not COM-visible. Each one's parameter list
    /// and marshaling must stay identical to the matching member of IActiveBarEvents, or the call
    /// into the handler will fail.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_BandCloseEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Band Band);

    /// <summary>
    /// BandMove, BandOpen and BandResize have BandClose's exact signature, yet each is a distinct
    /// delegate type. A single method can be wrapped by all four, but an instance of one delegate
    /// type cannot be assigned where another is expected.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_BandMoveEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Band Band);

    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_BandOpenEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Band Band);

    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_BandResizeEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Band Band);

    /// <summary>
    /// Click and the other Tool-only delegates below take the fully qualified
    /// ActiveBarLibrary.Tool, matching the Tool parameter of the interface members.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_ClickEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Tool Tool);

    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_ComboDropEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Tool Tool);

    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_ComboSelChangeEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Tool Tool);

    /// <summary>
    /// DataReady's delegate takes no parameters, matching the argument-less DataReady event.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_DataReadyEventHandler();

    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_DblClickEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Tool Tool);

    /// <summary>
    /// The Error delegate repeats all seven parameters with their marshaling, including the In and
    /// Out pair on CancelDisplay. Dropping Out here while the interface keeps it would break the
    /// match the summary above requires.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_ErrorEventHandler([global::System.Runtime.InteropServices.In] short Number, [global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ReturnString Description, [global::System.Runtime.InteropServices.In] int Scode, [global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Source, [global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string HelpFile, [global::System.Runtime.InteropServices.In] int HelpContext, [global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.Out, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ReturnBool CancelDisplay);

    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_GotFocusEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Tool Tool);

    /// <summary>
    /// KeyDown and KeyUp delegates take two shorts and nothing else, in the same order as the
    /// events: KeyCode first, then Shift.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_KeyDownEventHandler([global::System.Runtime.InteropServices.In] short KeyCode, [global::System.Runtime.InteropServices.In] short Shift);

    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_KeyUpEventHandler([global::System.Runtime.InteropServices.In] short KeyCode, [global::System.Runtime.InteropServices.In] short Shift);

    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_LostFocusEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Tool Tool);

    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_MenuItemEnterEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Tool Tool);

    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_MenuItemExitEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Tool Tool);

    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_MouseEnterEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Tool Tool);

    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_MouseExitEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Tool Tool);

    /// <summary>
    /// NewToolbar's delegate receives the ReturnString interface reference unchanged, not a managed
    /// string.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_NewToolbarEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ReturnString Name);

    /// <summary>
    /// As in the interface, Page has only the Interface marshaling and no In attribute.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_PageChangeEventHandler([global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Page Page);

    /// <summary>
    /// PreCustomizeMenu's delegate takes the ReturnBool named Cancel exactly as the event declares
    /// it.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_PreCustomizeMenuEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ReturnBool Cancel);

    /// <summary>
    /// PreSysMenu shares the Band-only shape of the four band delegates above but is a separate
    /// delegate type.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_PreSysMenuEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Band Band);

    /// <summary>
    /// Reset's delegate gets the band name as a BSTR-marshaled string, matching the Reset event.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_ResetEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string BandName);

    /// <summary>
    /// TextChange shares the Tool-only shape of Click, ComboDrop and ComboSelChange, and is
    /// likewise a separate delegate type.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IActiveBarEvents_TextChangeEventHandler([global::System.Runtime.InteropServices.In, global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] global::ActiveBarLibrary.Tool Tool);
}
