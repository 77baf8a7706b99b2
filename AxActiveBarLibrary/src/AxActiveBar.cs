/*
 * Hosts a COM control as a Windows Forms control by deriving from AxHost. Once AxHost has created
 * the COM instance, AttachInterfaces stores its IActiveBar interface in ocx. Almost every property
 * and method here forwards to that field and throws InvalidActiveXStateException while it is null;
 * Font, BackColor and ForeColor instead fall back to their inherited values. CreateSink connects
 * an event multicaster to the instance's IActiveBarEvents connection point, and DetachSink
 * disconnects it. The internal RaiseOn methods invoke the delegate fields that the event accessors
 * fill, and the multicaster is handed this control so it can reach them.
 */
namespace AxActiveBarLibrary
{
    using System;
    using System.Runtime.CompilerServices;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Drawing;
    using System.Windows.Forms;
    using stdole;
    
    
    /// <summary>
    /// The class id here and the string passed to the base constructor name the same COM class, so
    /// keep the two in step if either changes. DesignTimeVisible lets the control appear on the
    /// designer surface.
    /// </summary>
    [AxHost.ClsidAttribute("{e4f874a0-56ed-11d0-9c43-00a0c90f29fc}")]
    [DesignTimeVisible(true)]
    public class AxActiveBar : AxHost
    {
        
        /// <summary>
        /// The interface that every forwarding member calls. Only AttachInterfaces assigns it, so
        /// it is null before that runs. It also stays null if that assignment fails, because the
        /// exception is caught there.
        /// </summary>
        private ActiveBarLibrary.IActiveBar ocx;
        
        /// <summary>
        /// Sink object registered with the connection point in CreateSink and built with a
        /// reference to this control. Holding it in a field keeps it reachable for as long as this
        /// control is.
        /// </summary>
        private AxActiveBarEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Registration returned when the multicaster is connected; DetachSink calls Disconnect on
        /// it. It stays null if the work in CreateSink throws before it is assigned.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// Backing delegate for PageChange. Each event below has one such field: its add and remove
        /// accessors change it and its RaiseOn method invokes it. A null field means the event has
        /// no subscribers.
        /// </summary>
        private IActiveBarEvents_PageChangeEventHandler PageChangeEvent;
        
        /// <summary>
        /// The doubled suffix comes from the public event being named KeyUpEvent. The KeyDown,
        /// MouseEnter, LostFocus, GotFocus and Click fields are named the same way.
        /// </summary>
        private IActiveBarEvents_KeyUpEventHandler KeyUpEventEvent;
        
        private IActiveBarEvents_KeyDownEventHandler KeyDownEventEvent;
        
        private IActiveBarEvents_PreCustomizeMenuEventHandler PreCustomizeMenuEvent;
        
        private IActiveBarEvents_MenuItemExitEventHandler MenuItemExitEvent;
        
        private IActiveBarEvents_MenuItemEnterEventHandler MenuItemEnterEvent;
        
        private IActiveBarEvents_MouseExitEventHandler MouseExitEvent;
        
        private IActiveBarEvents_MouseEnterEventHandler MouseEnterEventEvent;
        
        /// <summary>
        /// Unlike the other fields, this one uses the plain System.EventHandler, so DataReady
        /// subscribers receive System.EventArgs with no control-specific data.
        /// </summary>
        private System.EventHandler DataReadyEvent;
        
        private IActiveBarEvents_PreSysMenuEventHandler PreSysMenuEvent;
        
        private IActiveBarEvents_ErrorEventHandler ErrorEvent;
        
        private IActiveBarEvents_BandResizeEventHandler BandResizeEvent;
        
        private IActiveBarEvents_BandMoveEventHandler BandMoveEvent;
        
        private IActiveBarEvents_LostFocusEventHandler LostFocusEventEvent;
        
        private IActiveBarEvents_GotFocusEventHandler GotFocusEventEvent;
        
        private IActiveBarEvents_DblClickEventHandler DblClickEvent;
        
        private IActiveBarEvents_BandCloseEventHandler BandCloseEvent;
        
        private IActiveBarEvents_BandOpenEventHandler BandOpenEvent;
        
        private IActiveBarEvents_TextChangeEventHandler TextChangeEvent;
        
        private IActiveBarEvents_ComboSelChangeEventHandler ComboSelChangeEvent;
        
        private IActiveBarEvents_ComboDropEventHandler ComboDropEvent;
        
        private IActiveBarEvents_NewToolbarEventHandler NewToolbarEvent;
        
        private IActiveBarEvents_ResetEventHandler ResetEvent;
        
        private IActiveBarEvents_ClickEventHandler ClickEventEvent;
        
        /// <summary>
        /// Hands the class id to AxHost. ocx is not set here; it is assigned only later, in
        /// AttachInterfaces.
        /// </summary>
        public AxActiveBar() : 
                base("e4f874a0-56ed-11d0-9c43-00a0c90f29fc")
        {
            // Registers About so that AxHost can offer the control's about box at design time.
            // That call goes through About, which throws if no instance is attached yet.
            this.SetAboutBoxDelegate(new AboutBoxDelegate(this.About));
        }
        
        /// <summary>
        /// Read-only, with only a getter, so bands are changed through the returned object rather
        /// than by assignment. Browsable(false) keeps it out of the property grid, and Hidden stops
        /// the designer from writing it into generated code.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(131)]
        public virtual ActiveBarLibrary.Bands Bands
        {
            get
            {
                // The exception carries the member name and the PropertyGet kind, so the caller
                // can see which access was attempted while no instance was attached.
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Bands", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Bands;
            }
        }
        
        /// <summary>
        /// Both accessors need the attached instance. Nothing is cached on the .NET side, so a
        /// value set before attachment is rejected with an exception rather than applied later.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(39)]
        public virtual bool DisplayToolTips
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DisplayToolTips", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DisplayToolTips;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DisplayToolTips", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DisplayToolTips = value;
            }
        }
        
        /// <summary>
        /// Reads go straight to the COM instance each time, so they return whatever the control
        /// currently holds, including changes it made itself.
        /// </summary>
        [DispIdAttribute(40)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool DisplayKeysInToolTip
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DisplayKeysInToolTip", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DisplayKeysInToolTip;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DisplayKeysInToolTip", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DisplayKeysInToolTip = value;
            }
        }
        
        /// <summary>
        /// Same read-only pattern as Bands: callers reach and change tools through the object this
        /// getter returns from the control.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(67)]
        public virtual ActiveBarLibrary.Tools Tools
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Tools", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Tools;
            }
        }
        
        /// <summary>
        /// Read-only, and fetched from the control on every read, so it reflects the current state
        /// rather than a value stored in this class.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(89)]
        public virtual ActiveBarLibrary.Band ActiveBand
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ActiveBand", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ActiveBand;
            }
        }
        
        /// <summary>
        /// Overrides Control.Font so that the inherited value and the COM font are set together.
        /// Bindable marks it for data binding and Browsable shows it in the property grid, while
        /// Hidden still keeps it out of designer-generated code.
        /// </summary>
        [DispIdAttribute(-512)]
        [Browsable(true)]
        [Bindable(true)]
        [ComAliasNameAttribute("stdole.StdFont")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public override System.Drawing.Font Font
        {
            get
            {
                // The COM font is read only when the instance is attached and PropsValid reports
                // usable properties; otherwise the inherited Font is returned. Because of this
                // fallback the getter does not throw InvalidActiveXStateException.
                if (((this.ocx != null) 
                            && this.PropsValid()))
                {
                    return GetFontFromIFont(this.ocx.Font);
                }
                else
                {
                    return base.Font;
                }
            }
            set
            {
                stdole.StdFont pfont;
                // The conversion runs before anything is stored. If it throws, neither base.Font
                // nor the control is changed.
                pfont = ((stdole.StdFont)(GetIFontFromFont(value)));
                // Storing the value in base.Font gives the getter something to fall back on, so a
                // font set while ocx is null is still returned by later reads.
                base.Font = value;
                // With no instance attached, this setter skips the COM call quietly instead of
                // throwing, unlike the plain forwarding setters.
                if ((this.ocx != null))
                {
                    // Assigns through the interface's let_Font accessor, which takes the StdFont
                    // converted above rather than a System.Drawing.Font.
                    this.ocx.let_Font(pfont);
                }
            }
        }
        
        /// <summary>
        /// Bindable, yet like the other plain forwarders it throws when read or set without an
        /// attached instance. A binding that pushes a value before attachment will therefore meet
        /// the exception.
        /// </summary>
        [DispIdAttribute(115)]
        [Bindable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ActiveBarLibrary.BitDepth ColorDepth
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ColorDepth", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ColorDepth;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ColorDepth", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ColorDepth = value;
            }
        }
        
        /// <summary>
        /// The string goes to the control with no checks in this class, so null or empty values are
        /// passed on as they are.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(119)]
        public virtual string DataPath
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DataPath", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DataPath;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DataPath", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DataPath = value;
            }
        }
        
        /// <summary>
        /// Forwards the enum value unchanged; the control alone decides what each MenuFontStyles
        /// value does.
        /// </summary>
        [DispIdAttribute(126)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ActiveBarLibrary.MenuFontStyles MenuFontStyle
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MenuFontStyle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MenuFontStyle;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MenuFontStyle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MenuFontStyle = value;
            }
        }
        
        /// <summary>
        /// Passed through unchecked, like DataPath; this class keeps no copy of the value.
        /// </summary>
        [DispIdAttribute(128)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string LocaleString
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LocaleString", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LocaleString;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LocaleString", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LocaleString = value;
            }
        }
        
        /// <summary>
        /// On each read the getter converts the control's picture into an Image through
        /// GetPictureFromIPicture. On each write the setter converts the other way before
        /// forwarding.
        /// </summary>
        [Bindable(true)]
        [ComAliasNameAttribute("stdole.StdPicture")]
        [DispIdAttribute(-523)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Image picture
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("picture", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return GetPictureFromIPicture(this.ocx.picture);
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("picture", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // GetIPictureFromPicture returns object, and the cast narrows it to the StdPicture
                // type that let_picture takes.
                this.ocx.let_picture((stdole.StdPicture)GetIPictureFromPicture(value));
            }
        }
        
        /// <summary>
        /// Overrides Control.BackColor with the same fallback as Font: reads go to the COM instance
        /// only when it is attached and PropsValid holds, and otherwise return the inherited value.
        /// </summary>
        [DispIdAttribute(-501)]
        [Browsable(true)]
        [ComAliasNameAttribute("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public override System.Drawing.Color BackColor
        {
            get
            {
                if (((this.ocx != null) 
                            && this.PropsValid()))
                {
                    // GetColorFromOleColor turns the control's uint value back into a Color. For
                    // example, 255 becomes red 255, green 0, blue 0, because OLE colors keep red
                    // in the low byte.
                    return GetColorFromOleColor(this.ocx.BackColor);
                }
                else
                {
                    return base.BackColor;
                }
            }
            set
            {
                // The inherited value is set first, so the fallback getter returns the new color
                // even without an instance. In that case the COM call is skipped rather than
                // throwing.
                base.BackColor = value;
                if ((this.ocx != null))
                {
                    // GetOleColorFromColor packs the color as 0x00BBGGRR and drops alpha. For
                    // example, Color.FromArgb(0, 128, 255) becomes 0x00FF8000.
                    this.ocx.BackColor = GetOleColorFromColor(value);
                }
            }
        }
        
        /// <summary>
        /// Mirrors BackColor. Reads fall back to the inherited value, writes update the inherited
        /// value first, and the COM call happens only when an instance is attached.
        /// </summary>
        [Browsable(true)]
        [ComAliasNameAttribute("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(-513)]
        public override System.Drawing.Color ForeColor
        {
            get
            {
                if (((this.ocx != null) 
                            && this.PropsValid()))
                {
                    return GetColorFromOleColor(this.ocx.ForeColor);
                }
                else
                {
                    return base.ForeColor;
                }
            }
            set
            {
                base.ForeColor = value;
                if ((this.ocx != null))
                {
                    this.ocx.ForeColor = GetOleColorFromColor(value);
                }
            }
        }
        
        /// <summary>
        /// Not an override and keeps no inherited copy, unlike BackColor and ForeColor, so both
        /// accessors throw when no instance is attached.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasNameAttribute("System.UInt32")]
        [DispIdAttribute(132)]
        public virtual System.Drawing.Color HighlightColor
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("HighlightColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Converts the control's uint value back into a Color in the same way as
                // BackColor.
                return GetColorFromOleColor(this.ocx.HighlightColor);
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("HighlightColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The interface types this color as uint, the OLE color value's own type. The same
                // conversion is used for ShadowColor.
                this.ocx.HighlightColor = GetOleColorFromColor(value);
            }
        }
        
        [ComAliasNameAttribute("System.UInt32")]
        [DispIdAttribute(133)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual System.Drawing.Color ShadowColor
        {
            // Same throwing pattern as HighlightColor; both accessors need the attached instance.
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ShadowColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return GetColorFromOleColor(this.ocx.ShadowColor);
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ShadowColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShadowColor = GetOleColorFromColor(value);
            }
        }
        
        /// <summary>
        /// Exposed as a raw int with no conversion, and hidden from the property grid by
        /// Browsable(false). Whatever integer the control returns is passed through unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(140)]
        [Browsable(false)]
        [ComAliasNameAttribute("System.Int32")]
        public virtual int Palette
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Palette", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Palette;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Palette", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Palette = value;
            }
        }
        
        /// <summary>
        /// Kept apart from Font: it is not an override and has no inherited fallback, so reading or
        /// writing it without an instance throws. Each write converts the Font into a StdFont for
        /// let_ControlFont.
        /// </summary>
        [ComAliasNameAttribute("stdole.StdFont")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(142)]
        public virtual System.Drawing.Font ControlFont
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ControlFont", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return GetFontFromIFont(this.ocx.ControlFont);
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ControlFont", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.let_ControlFont((stdole.StdFont)GetIFontFromFont(value));
            }
        }
        
        /// <summary>
        /// Forwards the flag in both directions without caching it, so each read comes back from
        /// the control.
        /// </summary>
        [DispIdAttribute(161)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool UseHooks
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("UseHooks", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UseHooks;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("UseHooks", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UseHooks = value;
            }
        }
        
        /// <summary>
        /// The custom accessors keep subscribers in PageChangeEvent. Synchronized makes each
        /// accessor lock this instance, so two threads subscribing at once cannot overwrite each
        /// other's combined delegate.
        /// </summary>
        public event IActiveBarEvents_PageChangeEventHandler PageChange
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                // Delegate.Combine appends to the invocation list and treats a null field as
                // empty. Adding handler h to no subscribers gives just h; adding h again gives h,
                // h, and h then runs twice per event.
                this.PageChangeEvent = ((IActiveBarEvents_PageChangeEventHandler)(System.Delegate.Combine(this.PageChangeEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                // Delegate.Remove takes out only the last matching occurrence. From h, h it leaves
                // h, and from a lone h it leaves null, which RaiseOnPageChange treats as having no
                // subscribers. Removing a handler that was never added leaves the field as it was.
                this.PageChangeEvent = ((IActiveBarEvents_PageChangeEventHandler)(System.Delegate.Remove(this.PageChangeEvent, value)));
            }
        }
        
        /// <summary>
        /// Separate from the inherited Control.KeyUp. Subscribers here receive
        /// IActiveBarEvents_KeyUpEvent arguments through RaiseOnKeyUpEvent, not Windows Forms
        /// KeyEventArgs.
        /// </summary>
        public event IActiveBarEvents_KeyUpEventHandler KeyUpEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.KeyUpEventEvent = ((IActiveBarEvents_KeyUpEventHandler)(System.Delegate.Combine(this.KeyUpEventEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.KeyUpEventEvent = ((IActiveBarEvents_KeyUpEventHandler)(System.Delegate.Remove(this.KeyUpEventEvent, value)));
            }
        }
        
        /// <summary>
        /// Likewise separate from Control.KeyDown, and raised only through RaiseOnKeyDownEvent.
        /// </summary>
        public event IActiveBarEvents_KeyDownEventHandler KeyDownEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.KeyDownEventEvent = ((IActiveBarEvents_KeyDownEventHandler)(System.Delegate.Combine(this.KeyDownEventEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.KeyDownEventEvent = ((IActiveBarEvents_KeyDownEventHandler)(System.Delegate.Remove(this.KeyDownEventEvent, value)));
            }
        }
        
        public event IActiveBarEvents_PreCustomizeMenuEventHandler PreCustomizeMenu
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.PreCustomizeMenuEvent = ((IActiveBarEvents_PreCustomizeMenuEventHandler)(System.Delegate.Combine(this.PreCustomizeMenuEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.PreCustomizeMenuEvent = ((IActiveBarEvents_PreCustomizeMenuEventHandler)(System.Delegate.Remove(this.PreCustomizeMenuEvent, value)));
            }
        }
        
        public event IActiveBarEvents_MenuItemExitEventHandler MenuItemExit
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.MenuItemExitEvent = ((IActiveBarEvents_MenuItemExitEventHandler)(System.Delegate.Combine(this.MenuItemExitEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.MenuItemExitEvent = ((IActiveBarEvents_MenuItemExitEventHandler)(System.Delegate.Remove(this.MenuItemExitEvent, value)));
            }
        }
        
        public event IActiveBarEvents_MenuItemEnterEventHandler MenuItemEnter
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.MenuItemEnterEvent = ((IActiveBarEvents_MenuItemEnterEventHandler)(System.Delegate.Combine(this.MenuItemEnterEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.MenuItemEnterEvent = ((IActiveBarEvents_MenuItemEnterEventHandler)(System.Delegate.Remove(this.MenuItemEnterEvent, value)));
            }
        }
        
        public event IActiveBarEvents_MouseExitEventHandler MouseExit
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.MouseExitEvent = ((IActiveBarEvents_MouseExitEventHandler)(System.Delegate.Combine(this.MouseExitEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.MouseExitEvent = ((IActiveBarEvents_MouseExitEventHandler)(System.Delegate.Remove(this.MouseExitEvent, value)));
            }
        }
        
        /// <summary>
        /// Separate from the inherited Control.MouseEnter; the arguments arrive through
        /// RaiseOnMouseEnterEvent.
        /// </summary>
        public event IActiveBarEvents_MouseEnterEventHandler MouseEnterEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.MouseEnterEventEvent = ((IActiveBarEvents_MouseEnterEventHandler)(System.Delegate.Combine(this.MouseEnterEventEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.MouseEnterEventEvent = ((IActiveBarEvents_MouseEnterEventHandler)(System.Delegate.Remove(this.MouseEnterEventEvent, value)));
            }
        }
        
        /// <summary>
        /// Handlers receive whatever sender and EventArgs RaiseOnDataReady is given; no
        /// control-specific data comes with this event.
        /// </summary>
        public event System.EventHandler DataReady
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.DataReadyEvent = ((System.EventHandler)(System.Delegate.Combine(this.DataReadyEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.DataReadyEvent = ((System.EventHandler)(System.Delegate.Remove(this.DataReadyEvent, value)));
            }
        }
        
        public event IActiveBarEvents_PreSysMenuEventHandler PreSysMenu
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.PreSysMenuEvent = ((IActiveBarEvents_PreSysMenuEventHandler)(System.Delegate.Combine(this.PreSysMenuEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.PreSysMenuEvent = ((IActiveBarEvents_PreSysMenuEventHandler)(System.Delegate.Remove(this.PreSysMenuEvent, value)));
            }
        }
        
        /// <summary>
        /// With no subscriber, RaiseOnError does nothing, so error reports passed to it are dropped
        /// on the .NET side.
        /// </summary>
        public event IActiveBarEvents_ErrorEventHandler Error
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.ErrorEvent = ((IActiveBarEvents_ErrorEventHandler)(System.Delegate.Combine(this.ErrorEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.ErrorEvent = ((IActiveBarEvents_ErrorEventHandler)(System.Delegate.Remove(this.ErrorEvent, value)));
            }
        }
        
        public event IActiveBarEvents_BandResizeEventHandler BandResize
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.BandResizeEvent = ((IActiveBarEvents_BandResizeEventHandler)(System.Delegate.Combine(this.BandResizeEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.BandResizeEvent = ((IActiveBarEvents_BandResizeEventHandler)(System.Delegate.Remove(this.BandResizeEvent, value)));
            }
        }
        
        public event IActiveBarEvents_BandMoveEventHandler BandMove
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.BandMoveEvent = ((IActiveBarEvents_BandMoveEventHandler)(System.Delegate.Combine(this.BandMoveEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.BandMoveEvent = ((IActiveBarEvents_BandMoveEventHandler)(System.Delegate.Remove(this.BandMoveEvent, value)));
            }
        }
        
        /// <summary>
        /// Separate from the inherited Control.LostFocus; the same holds for GotFocusEvent below
        /// and Control.GotFocus.
        /// </summary>
        public event IActiveBarEvents_LostFocusEventHandler LostFocusEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.LostFocusEventEvent = ((IActiveBarEvents_LostFocusEventHandler)(System.Delegate.Combine(this.LostFocusEventEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.LostFocusEventEvent = ((IActiveBarEvents_LostFocusEventHandler)(System.Delegate.Remove(this.LostFocusEventEvent, value)));
            }
        }
        
        public event IActiveBarEvents_GotFocusEventHandler GotFocusEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.GotFocusEventEvent = ((IActiveBarEvents_GotFocusEventHandler)(System.Delegate.Combine(this.GotFocusEventEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.GotFocusEventEvent = ((IActiveBarEvents_GotFocusEventHandler)(System.Delegate.Remove(this.GotFocusEventEvent, value)));
            }
        }
        
        public event IActiveBarEvents_DblClickEventHandler DblClick
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.DblClickEvent = ((IActiveBarEvents_DblClickEventHandler)(System.Delegate.Combine(this.DblClickEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.DblClickEvent = ((IActiveBarEvents_DblClickEventHandler)(System.Delegate.Remove(this.DblClickEvent, value)));
            }
        }
        
        public event IActiveBarEvents_BandCloseEventHandler BandClose
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.BandCloseEvent = ((IActiveBarEvents_BandCloseEventHandler)(System.Delegate.Combine(this.BandCloseEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.BandCloseEvent = ((IActiveBarEvents_BandCloseEventHandler)(System.Delegate.Remove(this.BandCloseEvent, value)));
            }
        }
        
        public event IActiveBarEvents_BandOpenEventHandler BandOpen
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.BandOpenEvent = ((IActiveBarEvents_BandOpenEventHandler)(System.Delegate.Combine(this.BandOpenEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.BandOpenEvent = ((IActiveBarEvents_BandOpenEventHandler)(System.Delegate.Remove(this.BandOpenEvent, value)));
            }
        }
        
        public event IActiveBarEvents_TextChangeEventHandler TextChange
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.TextChangeEvent = ((IActiveBarEvents_TextChangeEventHandler)(System.Delegate.Combine(this.TextChangeEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.TextChangeEvent = ((IActiveBarEvents_TextChangeEventHandler)(System.Delegate.Remove(this.TextChangeEvent, value)));
            }
        }
        
        public event IActiveBarEvents_ComboSelChangeEventHandler ComboSelChange
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.ComboSelChangeEvent = ((IActiveBarEvents_ComboSelChangeEventHandler)(System.Delegate.Combine(this.ComboSelChangeEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.ComboSelChangeEvent = ((IActiveBarEvents_ComboSelChangeEventHandler)(System.Delegate.Remove(this.ComboSelChangeEvent, value)));
            }
        }
        
        public event IActiveBarEvents_ComboDropEventHandler ComboDrop
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.ComboDropEvent = ((IActiveBarEvents_ComboDropEventHandler)(System.Delegate.Combine(this.ComboDropEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.ComboDropEvent = ((IActiveBarEvents_ComboDropEventHandler)(System.Delegate.Remove(this.ComboDropEvent, value)));
            }
        }
        
        public event IActiveBarEvents_NewToolbarEventHandler NewToolbar
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.NewToolbarEvent = ((IActiveBarEvents_NewToolbarEventHandler)(System.Delegate.Combine(this.NewToolbarEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.NewToolbarEvent = ((IActiveBarEvents_NewToolbarEventHandler)(System.Delegate.Remove(this.NewToolbarEvent, value)));
            }
        }
        
        public event IActiveBarEvents_ResetEventHandler Reset
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.ResetEvent = ((IActiveBarEvents_ResetEventHandler)(System.Delegate.Combine(this.ResetEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.ResetEvent = ((IActiveBarEvents_ResetEventHandler)(System.Delegate.Remove(this.ResetEvent, value)));
            }
        }
        
        /// <summary>
        /// Separate from the inherited Control.Click, whose handlers take EventArgs rather than
        /// IActiveBarEvents_ClickEvent.
        /// </summary>
        public event IActiveBarEvents_ClickEventHandler ClickEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.ClickEventEvent = ((IActiveBarEvents_ClickEventHandler)(System.Delegate.Combine(this.ClickEventEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.ClickEventEvent = ((IActiveBarEvents_ClickEventHandler)(System.Delegate.Remove(this.ClickEventEvent, value)));
            }
        }
        
        /// <summary>
        /// Like every method below, it checks ocx before the call and reports the MethodInvoke kind
        /// in the exception, which tells callers that a method, not a property, was attempted
        /// without an instance.
        /// </summary>
        public virtual void ResetHooks()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("ResetHooks", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ResetHooks();
        }
        
        public virtual void OnSysColorChanged()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("OnSysColorChanged", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.OnSysColorChanged();
        }
        
        /// <summary>
        /// Calls the control's own Refresh. This is separate from the inherited Control.Refresh,
        /// which redraws the host window.
        /// </summary>
        public virtual void CtlRefresh()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("CtlRefresh", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Refresh();
        }
        
        /// <summary>
        /// The window handle travels as a 32-bit int, so a caller holding an IntPtr must convert
        /// it, for example with ToInt32, before calling.
        /// </summary>
        public virtual void AttachEx(int hWnd)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("AttachEx", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AttachEx(hWnd);
        }
        
        /// <summary>
        /// Also the target of the delegate registered in the constructor, so asking for the about
        /// box before the instance exists raises InvalidActiveXStateException.
        /// </summary>
        public virtual void About()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("About", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.About();
        }
        
        /// <summary>
        /// data is passed by reference, so the control may replace the object the caller's variable
        /// refers to. Read the variable again after the call rather than keeping an earlier copy.
        /// </summary>
        public virtual void SetLayoutData(string bandName, ref object data)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetLayoutData", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetLayoutData(bandName, ref data);
        }
        
        /// <summary>
        /// Returns the control's result typed as object, so callers must cast it to the type they
        /// expect.
        /// </summary>
        public virtual object GetLayoutData(string bandName)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetLayoutData", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetLayoutData(bandName);
        }
        
        /// <summary>
        /// The file name and band name reach the control unchanged. Nothing here catches errors, so
        /// any failure the control reports surfaces from this call.
        /// </summary>
        public virtual void Load(string fileName, string bandName)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Load", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Load(fileName, bandName);
        }
        
        /// <summary>
        /// Forwards both names to the control's save in the same way Load does, with no checks or
        /// handling in this class.
        /// </summary>
        public virtual void save(string fileName, string bandName)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("save", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.save(fileName, bandName);
        }
        
        /// <summary>
        /// Not an override of the protected Control.OnKeyUp, which takes KeyEventArgs. This
        /// overload sends a key code and shift value to the control and returns its bool result
        /// unchanged.
        /// </summary>
        public virtual bool OnKeyUp(short keyCode, short shift)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("OnKeyUp", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.OnKeyUp(keyCode, shift);
        }
        
        /// <summary>
        /// Same pattern as OnKeyUp: the key code and shift go to the control and its bool comes
        /// back as is.
        /// </summary>
        public virtual bool OnKeyDown(short keyCode, short shift)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("OnKeyDown", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.OnKeyDown(keyCode, shift);
        }
        
        /// <summary>
        /// Nothing in this class records whether the control is attached, so repeated or
        /// out-of-order Attach and Detach calls are left to the control.
        /// </summary>
        public virtual void Detach()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Detach", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Detach();
        }
        
        public virtual void Attach()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Attach", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Attach();
        }
        
        /// <summary>
        /// Forwards directly; this class keeps no focus state of its own.
        /// </summary>
        public virtual void ReleaseFocus()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("ReleaseFocus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ReleaseFocus();
        }
        
        /// <summary>
        /// Forwards directly; whatever Customize shows or changes is decided by the control.
        /// </summary>
        public virtual void Customize()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Customize", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Customize();
        }
        
        /// <summary>
        /// Forwards directly, with no arguments and no result checked here.
        /// </summary>
        public virtual void RecalcLayout()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("RecalcLayout", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.RecalcLayout();
        }
        
        /// <summary>
        /// AxHost calls this to subscribe to the control's events. It reads this.ocx, so it depends
        /// on AttachInterfaces having assigned that field first.
        /// </summary>
        protected override void CreateSink()
        {
            // Any exception is caught and discarded. The control keeps working, but cookie stays
            // null and events from this connection point do not reach .NET subscribers.
            try
            {
                // The multicaster receives a reference to this control, and the RaiseOn methods
                // below are internal, within its reach.
                this.eventMulticaster = new AxActiveBarEventMulticaster(this);
                // Connects the multicaster to the instance's IActiveBarEvents connection point.
                // The cookie is kept so DetachSink can undo the connection.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ActiveBarLibrary.IActiveBarEvents));
            }
            catch (System.Exception )
            {
            }
        }
        
        /// <summary>
        /// AxHost calls this to remove the event connection. If CreateSink did not set cookie, the
        /// null dereference is caught here along with any error from Disconnect.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (System.Exception )
            {
            }
        }
        
        /// <summary>
        /// AxHost calls this once the COM instance exists: GetOcx returns it, and the cast asks for
        /// IActiveBar. A failed cast or call is swallowed and leaves ocx null, so later member
        /// calls throw or use base values.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = ((ActiveBarLibrary.IActiveBar)(this.GetOcx()));
            }
            catch (System.Exception )
            {
            }
        }
        
        /// <summary>
        /// Invokes each subscriber in the order they were added, and returns without doing anything
        /// when there are none. A handler that throws stops the remaining handlers and passes the
        /// exception to whoever called this method.
        /// </summary>
        internal void RaiseOnPageChange(object sender, IActiveBarEvents_PageChangeEvent e)
        {
            if ((this.PageChangeEvent != null))
            {
                this.PageChangeEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Every handler receives the same e object, so a change one handler makes to its fields is
        /// visible to the handlers after it.
        /// </summary>
        internal void RaiseOnKeyUpEvent(object sender, IActiveBarEvents_KeyUpEvent e)
        {
            if ((this.KeyUpEventEvent != null))
            {
                this.KeyUpEventEvent(sender, e);
            }
        }
        
        internal void RaiseOnKeyDownEvent(object sender, IActiveBarEvents_KeyDownEvent e)
        {
            if ((this.KeyDownEventEvent != null))
            {
                this.KeyDownEventEvent(sender, e);
            }
        }
        
        internal void RaiseOnPreCustomizeMenu(object sender, IActiveBarEvents_PreCustomizeMenuEvent e)
        {
            if ((this.PreCustomizeMenuEvent != null))
            {
                this.PreCustomizeMenuEvent(sender, e);
            }
        }
        
        internal void RaiseOnMenuItemExit(object sender, IActiveBarEvents_MenuItemExitEvent e)
        {
            if ((this.MenuItemExitEvent != null))
            {
                this.MenuItemExitEvent(sender, e);
            }
        }
        
        internal void RaiseOnMenuItemEnter(object sender, IActiveBarEvents_MenuItemEnterEvent e)
        {
            if ((this.MenuItemEnterEvent != null))
            {
                this.MenuItemEnterEvent(sender, e);
            }
        }
        
        internal void RaiseOnMouseExit(object sender, IActiveBarEvents_MouseExitEvent e)
        {
            if ((this.MouseExitEvent != null))
            {
                this.MouseExitEvent(sender, e);
            }
        }
        
        internal void RaiseOnMouseEnterEvent(object sender, IActiveBarEvents_MouseEnterEvent e)
        {
            if ((this.MouseEnterEventEvent != null))
            {
                this.MouseEnterEventEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Passes sender and the EventArgs through unchanged to the DataReady subscribers.
        /// </summary>
        internal void RaiseOnDataReady(object sender, System.EventArgs e)
        {
            if ((this.DataReadyEvent != null))
            {
                this.DataReadyEvent(sender, e);
            }
        }
        
        internal void RaiseOnPreSysMenu(object sender, IActiveBarEvents_PreSysMenuEvent e)
        {
            if ((this.PreSysMenuEvent != null))
            {
                this.PreSysMenuEvent(sender, e);
            }
        }
        
        /// <summary>
        /// With no Error subscriber, this returns quietly and the report is not seen anywhere in
        /// .NET code.
        /// </summary>
        internal void RaiseOnError(object sender, IActiveBarEvents_ErrorEvent e)
        {
            if ((this.ErrorEvent != null))
            {
                this.ErrorEvent(sender, e);
            }
        }
        
        internal void RaiseOnBandResize(object sender, IActiveBarEvents_BandResizeEvent e)
        {
            if ((this.BandResizeEvent != null))
            {
                this.BandResizeEvent(sender, e);
            }
        }
        
        internal void RaiseOnBandMove(object sender, IActiveBarEvents_BandMoveEvent e)
        {
            if ((this.BandMoveEvent != null))
            {
                this.BandMoveEvent(sender, e);
            }
        }
        
        internal void RaiseOnLostFocusEvent(object sender, IActiveBarEvents_LostFocusEvent e)
        {
            if ((this.LostFocusEventEvent != null))
            {
                this.LostFocusEventEvent(sender, e);
            }
        }
        
        internal void RaiseOnGotFocusEvent(object sender, IActiveBarEvents_GotFocusEvent e)
        {
            if ((this.GotFocusEventEvent != null))
            {
                this.GotFocusEventEvent(sender, e);
            }
        }
        
        internal void RaiseOnDblClick(object sender, IActiveBarEvents_DblClickEvent e)
        {
            if ((this.DblClickEvent != null))
            {
                this.DblClickEvent(sender, e);
            }
        }
        
        internal void RaiseOnBandClose(object sender, IActiveBarEvents_BandCloseEvent e)
        {
            if ((this.BandCloseEvent != null))
            {
                this.BandCloseEvent(sender, e);
            }
        }
        
        internal void RaiseOnBandOpen(object sender, IActiveBarEvents_BandOpenEvent e)
        {
            if ((this.BandOpenEvent != null))
            {
                this.BandOpenEvent(sender, e);
            }
        }
        
        internal void RaiseOnTextChange(object sender, IActiveBarEvents_TextChangeEvent e)
        {
            if ((this.TextChangeEvent != null))
            {
                this.TextChangeEvent(sender, e);
            }
        }
        
        internal void RaiseOnComboSelChange(object sender, IActiveBarEvents_ComboSelChangeEvent e)
        {
            if ((this.ComboSelChangeEvent != null))
            {
                this.ComboSelChangeEvent(sender, e);
            }
        }
        
        internal void RaiseOnComboDrop(object sender, IActiveBarEvents_ComboDropEvent e)
        {
            if ((this.ComboDropEvent != null))
            {
                this.ComboDropEvent(sender, e);
            }
        }
        
        internal void RaiseOnNewToolbar(object sender, IActiveBarEvents_NewToolbarEvent e)
        {
            if ((this.NewToolbarEvent != null))
            {
                this.NewToolbarEvent(sender, e);
            }
        }
        
        internal void RaiseOnReset(object sender, IActiveBarEvents_ResetEvent e)
        {
            if ((this.ResetEvent != null))
            {
                this.ResetEvent(sender, e);
            }
        }
        
        /// <summary>
        /// Like the other RaiseOn methods, it hands sender and e to the ClickEvent subscribers
        /// unchanged, and only when at least one is present.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, IActiveBarEvents_ClickEvent e)
        {
            if ((this.ClickEventEvent != null))
            {
                this.ClickEventEvent(sender, e);
            }
        }
    }
}
