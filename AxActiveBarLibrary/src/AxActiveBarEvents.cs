namespace AxActiveBarLibrary
{
    // Event handlers and argument objects of AxActiveBar's events: each argument object carries
    // the values of the control's event as public fields, named as the handlers read them (e.tool).

    public delegate void IActiveBarEvents_PageChangeEventHandler(object sender, IActiveBarEvents_PageChangeEvent e);

    public class IActiveBarEvents_PageChangeEvent
    {
        public ActiveBarLibrary.Page page;

        public IActiveBarEvents_PageChangeEvent(ActiveBarLibrary.Page page)
        {
            this.page = page;
        }
    }

    public delegate void IActiveBarEvents_KeyUpEventHandler(object sender, IActiveBarEvents_KeyUpEvent e);

    public class IActiveBarEvents_KeyUpEvent
    {
        public short keyCode;
        public short shift;

        public IActiveBarEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    public delegate void IActiveBarEvents_KeyDownEventHandler(object sender, IActiveBarEvents_KeyDownEvent e);

    public class IActiveBarEvents_KeyDownEvent
    {
        public short keyCode;
        public short shift;

        public IActiveBarEvents_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    public delegate void IActiveBarEvents_PreCustomizeMenuEventHandler(object sender, IActiveBarEvents_PreCustomizeMenuEvent e);

    public class IActiveBarEvents_PreCustomizeMenuEvent
    {
        public ActiveBarLibrary.ReturnBool cancel;

        public IActiveBarEvents_PreCustomizeMenuEvent(ActiveBarLibrary.ReturnBool cancel)
        {
            this.cancel = cancel;
        }
    }

    public delegate void IActiveBarEvents_MenuItemExitEventHandler(object sender, IActiveBarEvents_MenuItemExitEvent e);

    public class IActiveBarEvents_MenuItemExitEvent
    {
        public ActiveBarLibrary.Tool tool;

        public IActiveBarEvents_MenuItemExitEvent(ActiveBarLibrary.Tool tool)
        {
            this.tool = tool;
        }
    }

    public delegate void IActiveBarEvents_MenuItemEnterEventHandler(object sender, IActiveBarEvents_MenuItemEnterEvent e);

    public class IActiveBarEvents_MenuItemEnterEvent
    {
        public ActiveBarLibrary.Tool tool;

        public IActiveBarEvents_MenuItemEnterEvent(ActiveBarLibrary.Tool tool)
        {
            this.tool = tool;
        }
    }

    public delegate void IActiveBarEvents_MouseExitEventHandler(object sender, IActiveBarEvents_MouseExitEvent e);

    public class IActiveBarEvents_MouseExitEvent
    {
        public ActiveBarLibrary.Tool tool;

        public IActiveBarEvents_MouseExitEvent(ActiveBarLibrary.Tool tool)
        {
            this.tool = tool;
        }
    }

    public delegate void IActiveBarEvents_MouseEnterEventHandler(object sender, IActiveBarEvents_MouseEnterEvent e);

    public class IActiveBarEvents_MouseEnterEvent
    {
        public ActiveBarLibrary.Tool tool;

        public IActiveBarEvents_MouseEnterEvent(ActiveBarLibrary.Tool tool)
        {
            this.tool = tool;
        }
    }

    public delegate void IActiveBarEvents_PreSysMenuEventHandler(object sender, IActiveBarEvents_PreSysMenuEvent e);

    public class IActiveBarEvents_PreSysMenuEvent
    {
        public ActiveBarLibrary.Band band;

        public IActiveBarEvents_PreSysMenuEvent(ActiveBarLibrary.Band band)
        {
            this.band = band;
        }
    }

    public delegate void IActiveBarEvents_ErrorEventHandler(object sender, IActiveBarEvents_ErrorEvent e);

    public class IActiveBarEvents_ErrorEvent
    {
        public short number;
        public ActiveBarLibrary.ReturnString description;
        public int scode;
        public string source;
        public string helpFile;
        public int helpContext;
        public ActiveBarLibrary.ReturnBool cancelDisplay;

        public IActiveBarEvents_ErrorEvent(short number, ActiveBarLibrary.ReturnString description, int scode, string source, string helpFile, int helpContext, ActiveBarLibrary.ReturnBool cancelDisplay)
        {
            this.number = number;
            this.description = description;
            this.scode = scode;
            this.source = source;
            this.helpFile = helpFile;
            this.helpContext = helpContext;
            this.cancelDisplay = cancelDisplay;
        }
    }

    public delegate void IActiveBarEvents_BandResizeEventHandler(object sender, IActiveBarEvents_BandResizeEvent e);

    public class IActiveBarEvents_BandResizeEvent
    {
        public ActiveBarLibrary.Band band;

        public IActiveBarEvents_BandResizeEvent(ActiveBarLibrary.Band band)
        {
            this.band = band;
        }
    }

    public delegate void IActiveBarEvents_BandMoveEventHandler(object sender, IActiveBarEvents_BandMoveEvent e);

    public class IActiveBarEvents_BandMoveEvent
    {
        public ActiveBarLibrary.Band band;

        public IActiveBarEvents_BandMoveEvent(ActiveBarLibrary.Band band)
        {
            this.band = band;
        }
    }

    public delegate void IActiveBarEvents_LostFocusEventHandler(object sender, IActiveBarEvents_LostFocusEvent e);

    public class IActiveBarEvents_LostFocusEvent
    {
        public ActiveBarLibrary.Tool tool;

        public IActiveBarEvents_LostFocusEvent(ActiveBarLibrary.Tool tool)
        {
            this.tool = tool;
        }
    }

    public delegate void IActiveBarEvents_GotFocusEventHandler(object sender, IActiveBarEvents_GotFocusEvent e);

    public class IActiveBarEvents_GotFocusEvent
    {
        public ActiveBarLibrary.Tool tool;

        public IActiveBarEvents_GotFocusEvent(ActiveBarLibrary.Tool tool)
        {
            this.tool = tool;
        }
    }

    public delegate void IActiveBarEvents_DblClickEventHandler(object sender, IActiveBarEvents_DblClickEvent e);

    public class IActiveBarEvents_DblClickEvent
    {
        public ActiveBarLibrary.Tool tool;

        public IActiveBarEvents_DblClickEvent(ActiveBarLibrary.Tool tool)
        {
            this.tool = tool;
        }
    }

    public delegate void IActiveBarEvents_BandCloseEventHandler(object sender, IActiveBarEvents_BandCloseEvent e);

    public class IActiveBarEvents_BandCloseEvent
    {
        public ActiveBarLibrary.Band band;

        public IActiveBarEvents_BandCloseEvent(ActiveBarLibrary.Band band)
        {
            this.band = band;
        }
    }

    public delegate void IActiveBarEvents_BandOpenEventHandler(object sender, IActiveBarEvents_BandOpenEvent e);

    public class IActiveBarEvents_BandOpenEvent
    {
        public ActiveBarLibrary.Band band;

        public IActiveBarEvents_BandOpenEvent(ActiveBarLibrary.Band band)
        {
            this.band = band;
        }
    }

    public delegate void IActiveBarEvents_TextChangeEventHandler(object sender, IActiveBarEvents_TextChangeEvent e);

    public class IActiveBarEvents_TextChangeEvent
    {
        public ActiveBarLibrary.Tool tool;

        public IActiveBarEvents_TextChangeEvent(ActiveBarLibrary.Tool tool)
        {
            this.tool = tool;
        }
    }

    public delegate void IActiveBarEvents_ComboSelChangeEventHandler(object sender, IActiveBarEvents_ComboSelChangeEvent e);

    public class IActiveBarEvents_ComboSelChangeEvent
    {
        public ActiveBarLibrary.Tool tool;

        public IActiveBarEvents_ComboSelChangeEvent(ActiveBarLibrary.Tool tool)
        {
            this.tool = tool;
        }
    }

    public delegate void IActiveBarEvents_ComboDropEventHandler(object sender, IActiveBarEvents_ComboDropEvent e);

    public class IActiveBarEvents_ComboDropEvent
    {
        public ActiveBarLibrary.Tool tool;

        public IActiveBarEvents_ComboDropEvent(ActiveBarLibrary.Tool tool)
        {
            this.tool = tool;
        }
    }

    public delegate void IActiveBarEvents_NewToolbarEventHandler(object sender, IActiveBarEvents_NewToolbarEvent e);

    public class IActiveBarEvents_NewToolbarEvent
    {
        public ActiveBarLibrary.ReturnString name;

        public IActiveBarEvents_NewToolbarEvent(ActiveBarLibrary.ReturnString name)
        {
            this.name = name;
        }
    }

    public delegate void IActiveBarEvents_ResetEventHandler(object sender, IActiveBarEvents_ResetEvent e);

    public class IActiveBarEvents_ResetEvent
    {
        public string bandName;

        public IActiveBarEvents_ResetEvent(string bandName)
        {
            this.bandName = bandName;
        }
    }

    public delegate void IActiveBarEvents_ClickEventHandler(object sender, IActiveBarEvents_ClickEvent e);

    public class IActiveBarEvents_ClickEvent
    {
        public ActiveBarLibrary.Tool tool;

        public IActiveBarEvents_ClickEvent(ActiveBarLibrary.Tool tool)
        {
            this.tool = tool;
        }
    }
}
