using System.Runtime.InteropServices;

namespace ActiveBarLibrary
{
    /// <summary>
    /// Class interfaces of the coclasses: callers name these types, each one standing for its
    /// default interface.
    /// </summary>
    public interface ActiveBar : IActiveBar, IActiveBarEvents_Event { }

    public interface Band : IBand { }

    public interface Bands : IBands { }

    public interface Tool : ITool { }

    public interface Tools : ITools { }

    public interface Pages : IPages { }

    public interface ComboList : IComboList { }

    public interface ImageMgr : IImageMgr { }

    /// <summary>
    /// A page of the bar; events hand it on and nothing reads it.
    /// </summary>
    public interface Page { }

    /// <summary>
    /// Boolean answer that an event handler writes back to the control (e.g. Cancel).
    /// </summary>
    public interface ReturnBool
    {
        bool Value { get; set; }
    }

    /// <summary>
    /// String answer that an event handler writes back to the control (e.g. a new toolbar's name).
    /// </summary>
    public interface ReturnString
    {
        string Value { get; set; }
    }

    /// <summary>
    /// The control's events as .NET events, served by IActiveBarEvents_EventProvider.
    /// </summary>
    [ComEventInterface(typeof(IActiveBarEvents), typeof(IActiveBarEvents_EventProvider))]
    public interface IActiveBarEvents_Event
    {
        event IActiveBarEvents_PageChangeEventHandler PageChange;
        event IActiveBarEvents_KeyUpEventHandler KeyUp;
        event IActiveBarEvents_KeyDownEventHandler KeyDown;
        event IActiveBarEvents_PreCustomizeMenuEventHandler PreCustomizeMenu;
        event IActiveBarEvents_MenuItemExitEventHandler MenuItemExit;
        event IActiveBarEvents_MenuItemEnterEventHandler MenuItemEnter;
        event IActiveBarEvents_MouseExitEventHandler MouseExit;
        event IActiveBarEvents_MouseEnterEventHandler MouseEnter;
        event IActiveBarEvents_DataReadyEventHandler DataReady;
        event IActiveBarEvents_PreSysMenuEventHandler PreSysMenu;
        event IActiveBarEvents_ErrorEventHandler Error;
        event IActiveBarEvents_BandResizeEventHandler BandResize;
        event IActiveBarEvents_BandMoveEventHandler BandMove;
        event IActiveBarEvents_LostFocusEventHandler LostFocus;
        event IActiveBarEvents_GotFocusEventHandler GotFocus;
        event IActiveBarEvents_DblClickEventHandler DblClick;
        event IActiveBarEvents_BandCloseEventHandler BandClose;
        event IActiveBarEvents_BandOpenEventHandler BandOpen;
        event IActiveBarEvents_TextChangeEventHandler TextChange;
        event IActiveBarEvents_ComboSelChangeEventHandler ComboSelChange;
        event IActiveBarEvents_ComboDropEventHandler ComboDrop;
        event IActiveBarEvents_NewToolbarEventHandler NewToolbar;
        event IActiveBarEvents_ResetEventHandler Reset;
        event IActiveBarEvents_ClickEventHandler Click;
    }
}
