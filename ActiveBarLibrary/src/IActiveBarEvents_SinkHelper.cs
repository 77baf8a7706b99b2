/*
 * Receives the ActiveBar control's events through the IActiveBarEvents interface and hands each
 * one on to a .NET delegate. Every interface method checks its matching delegate field and, when
 * one is set, calls it with the same arguments in the same order. When no delegate is set, the
 * event is dropped without an error. The delegate fields and m_dwCookie are public so other code
 * can set them, while the constructor is internal, so only code in this assembly can create a
 * helper.
 */
namespace ActiveBarLibrary
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// With ClassInterfaceType.None, COM exposes no class interface for this type, so COM clients
    /// reach it only through IActiveBarEvents.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IActiveBarEvents_SinkHelper : IActiveBarEvents
    {
        /// <summary>
        /// Each delegate field is either null or a delegate that may combine several targets. A
        /// combined delegate runs every target in order, and an exception thrown by one skips the
        /// rest and propagates out of the interface method to its caller.
        /// </summary>
        public IActiveBarEvents_PageChangeEventHandler m_PageChangeDelegate;
        public IActiveBarEvents_KeyUpEventHandler m_KeyUpDelegate;
        public IActiveBarEvents_KeyDownEventHandler m_KeyDownDelegate;
        public IActiveBarEvents_PreCustomizeMenuEventHandler m_PreCustomizeMenuDelegate;
        public IActiveBarEvents_MenuItemExitEventHandler m_MenuItemExitDelegate;
        public IActiveBarEvents_MenuItemEnterEventHandler m_MenuItemEnterDelegate;
        public IActiveBarEvents_MouseExitEventHandler m_MouseExitDelegate;
        public IActiveBarEvents_MouseEnterEventHandler m_MouseEnterDelegate;
        public IActiveBarEvents_DataReadyEventHandler m_DataReadyDelegate;
        public IActiveBarEvents_PreSysMenuEventHandler m_PreSysMenuDelegate;
        public IActiveBarEvents_ErrorEventHandler m_ErrorDelegate;
        public IActiveBarEvents_BandResizeEventHandler m_BandResizeDelegate;
        public IActiveBarEvents_BandMoveEventHandler m_BandMoveDelegate;
        public IActiveBarEvents_LostFocusEventHandler m_LostFocusDelegate;
        public IActiveBarEvents_GotFocusEventHandler m_GotFocusDelegate;
        public IActiveBarEvents_DblClickEventHandler m_DblClickDelegate;
        public IActiveBarEvents_BandCloseEventHandler m_BandCloseDelegate;
        public IActiveBarEvents_BandOpenEventHandler m_BandOpenDelegate;
        public IActiveBarEvents_TextChangeEventHandler m_TextChangeDelegate;
        public IActiveBarEvents_ComboSelChangeEventHandler m_ComboSelChangeDelegate;
        public IActiveBarEvents_ComboDropEventHandler m_ComboDropDelegate;
        public IActiveBarEvents_NewToolbarEventHandler m_NewToolbarDelegate;
        public IActiveBarEvents_ResetEventHandler m_ResetDelegate;
        public IActiveBarEvents_ClickEventHandler m_ClickDelegate;

        /// <summary>
        /// Starts at 0, and no method in this class reads or changes it.
        /// </summary>
        public int m_dwCookie;

        public void PageChange(Page page)
        {
            // Calling a null delegate would throw NullReferenceException back to the event source,
            // so an event without a handler is silently ignored instead.
            if (this.m_PageChangeDelegate != null)
            {
                this.m_PageChangeDelegate(page);
            }
        }

        public void KeyUp(short keyCode, short shift)
        {
            if (this.m_KeyUpDelegate != null)
            {
                this.m_KeyUpDelegate(keyCode, shift);
            }
        }

        public void KeyDown(short keyCode, short shift)
        {
            if (this.m_KeyDownDelegate != null)
            {
                this.m_KeyDownDelegate(keyCode, shift);
            }
        }

        /// <summary>
        /// The cancel object is passed on exactly as received, and the helper itself never inspects
        /// it.
        /// </summary>
        public void PreCustomizeMenu(ReturnBool cancel)
        {
            if (this.m_PreCustomizeMenuDelegate != null)
            {
                this.m_PreCustomizeMenuDelegate(cancel);
            }
        }

        public void MenuItemExit(Tool tool)
        {
            if (this.m_MenuItemExitDelegate != null)
            {
                this.m_MenuItemExitDelegate(tool);
            }
        }

        public void MenuItemEnter(Tool tool)
        {
            if (this.m_MenuItemEnterDelegate != null)
            {
                this.m_MenuItemEnterDelegate(tool);
            }
        }

        public void MouseExit(Tool tool)
        {
            if (this.m_MouseExitDelegate != null)
            {
                this.m_MouseExitDelegate(tool);
            }
        }

        public void MouseEnter(Tool tool)
        {
            if (this.m_MouseEnterDelegate != null)
            {
                this.m_MouseEnterDelegate(tool);
            }
        }

        /// <summary>
        /// DataReady carries no arguments, so its delegate is invoked with none.
        /// </summary>
        public void DataReady()
        {
            if (this.m_DataReadyDelegate != null)
            {
                this.m_DataReadyDelegate();
            }
        }

        public void PreSysMenu(Band band)
        {
            if (this.m_PreSysMenuDelegate != null)
            {
                this.m_PreSysMenuDelegate(band);
            }
        }

        /// <summary>
        /// All seven arguments are forwarded in declared order. Because scode and helpContext are
        /// both int, and source and helpFile are both string, swapping either pair in the signature
        /// or the call would still compile but give handlers the wrong values.
        /// </summary>
        public void Error(short number, ReturnString description, int scode, string source, string helpFile, int helpContext, ReturnBool cancelDisplay)
        {
            if (this.m_ErrorDelegate != null)
            {
                this.m_ErrorDelegate(number, description, scode, source, helpFile, helpContext, cancelDisplay);
            }
        }

        /// <summary>
        /// BandResize, BandMove, BandClose, BandOpen and PreSysMenu forward only the Band object
        /// the event supplies.
        /// </summary>
        public void BandResize(Band band)
        {
            if (this.m_BandResizeDelegate != null)
            {
                this.m_BandResizeDelegate(band);
            }
        }

        public void BandMove(Band band)
        {
            if (this.m_BandMoveDelegate != null)
            {
                this.m_BandMoveDelegate(band);
            }
        }

        public void LostFocus(Tool tool)
        {
            if (this.m_LostFocusDelegate != null)
            {
                this.m_LostFocusDelegate(tool);
            }
        }

        public void GotFocus(Tool tool)
        {
            if (this.m_GotFocusDelegate != null)
            {
                this.m_GotFocusDelegate(tool);
            }
        }

        /// <summary>
        /// DblClick uses the same null-check-then-forward pattern as Click and receives the Tool
        /// object unchanged.
        /// </summary>
        public void DblClick(Tool tool)
        {
            if (this.m_DblClickDelegate != null)
            {
                this.m_DblClickDelegate(tool);
            }
        }

        public void BandClose(Band band)
        {
            if (this.m_BandCloseDelegate != null)
            {
                this.m_BandCloseDelegate(band);
            }
        }

        public void BandOpen(Band band)
        {
            if (this.m_BandOpenDelegate != null)
            {
                this.m_BandOpenDelegate(band);
            }
        }

        public void TextChange(Tool tool)
        {
            if (this.m_TextChangeDelegate != null)
            {
                this.m_TextChangeDelegate(tool);
            }
        }

        public void ComboSelChange(Tool tool)
        {
            if (this.m_ComboSelChangeDelegate != null)
            {
                this.m_ComboSelChangeDelegate(tool);
            }
        }

        public void ComboDrop(Tool tool)
        {
            if (this.m_ComboDropDelegate != null)
            {
                this.m_ComboDropDelegate(tool);
            }
        }

        /// <summary>
        /// NewToolbar passes a ReturnString, while Reset below takes a plain string, so handler
        /// signatures for the two differ even though both deal with names.
        /// </summary>
        public void NewToolbar(ReturnString name)
        {
            if (this.m_NewToolbarDelegate != null)
            {
                this.m_NewToolbarDelegate(name);
            }
        }

        /// <summary>
        /// The band name is passed through as given, including null or an empty value, with no
        /// check here.
        /// </summary>
        public void Reset(string bandName)
        {
            if (this.m_ResetDelegate != null)
            {
                this.m_ResetDelegate(bandName);
            }
        }

        /// <summary>
        /// Click follows the same rule as every other method, so with m_ClickDelegate unset a click
        /// does nothing.
        /// </summary>
        public void Click(Tool tool)
        {
            if (this.m_ClickDelegate != null)
            {
                this.m_ClickDelegate(tool);
            }
        }

        /// <summary>
        /// Every field already defaults to null or 0, so these assignments restate the defaults. A
        /// new helper forwards nothing until delegate fields are assigned.
        /// </summary>
        internal IActiveBarEvents_SinkHelper()
        {
            // The cookie is set before the delegates, but the order has no effect because none of
            // these assignments reads another field.
            this.m_dwCookie = 0;
            this.m_PageChangeDelegate = null;
            this.m_KeyUpDelegate = null;
            this.m_KeyDownDelegate = null;
            this.m_PreCustomizeMenuDelegate = null;
            this.m_MenuItemExitDelegate = null;
            this.m_MenuItemEnterDelegate = null;
            this.m_MouseExitDelegate = null;
            this.m_MouseEnterDelegate = null;
            this.m_DataReadyDelegate = null;
            this.m_PreSysMenuDelegate = null;
            this.m_ErrorDelegate = null;
            this.m_BandResizeDelegate = null;
            this.m_BandMoveDelegate = null;
            this.m_LostFocusDelegate = null;
            this.m_GotFocusDelegate = null;
            this.m_DblClickDelegate = null;
            this.m_BandCloseDelegate = null;
            this.m_BandOpenDelegate = null;
            this.m_TextChangeDelegate = null;
            this.m_ComboSelChangeDelegate = null;
            this.m_ComboDropDelegate = null;
            this.m_NewToolbarDelegate = null;
            this.m_ResetDelegate = null;
            this.m_ClickDelegate = null;
        }
    }
}
