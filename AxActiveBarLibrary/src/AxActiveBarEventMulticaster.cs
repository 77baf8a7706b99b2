/*
 * Turns each IActiveBarEvents callback into a call on one AxActiveBar. Each method packs its
 * arguments into an event-argument object, or a plain EventArgs for DataReady, and hands it to the
 * matching Raise method on that AxActiveBar, which is also passed as sender. The only shared state
 * is the parent reference fixed at construction, so the owning AxActiveBar must be supplied before
 * any callback arrives. No method checks or alters the arguments it forwards.
 */
namespace AxActiveBarLibrary
{
    using ActiveBarLibrary;
    using System;

    /// <summary>
    /// Every callback is virtual, so a subclass can override one of them to change or drop how that
    /// single event reaches the parent while the others keep forwarding.
    /// </summary>
    public class AxActiveBarEventMulticaster : IActiveBarEvents
    {
        /// <summary>
        /// Set only in the constructor and read by every callback, as both the target of each Raise
        /// call and its sender.
        /// </summary>
        private AxActiveBar parent;

        /// <summary>
        /// The reference is stored without a null check, so a null parent makes the first callback
        /// throw NullReferenceException, not the constructor.
        /// </summary>
        public AxActiveBarEventMulticaster(AxActiveBar parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// A new event object is built on every call, so nothing carries over from one callback to
        /// the next.
        /// </summary>
        public virtual void PageChange(Page page)
        {
            IActiveBarEvents_PageChangeEvent e = new IActiveBarEvents_PageChangeEvent(page);
            // The sender is the parent control, not this multicaster, so handlers see the
            // AxActiveBar itself.
            this.parent.RaiseOnPageChange(this.parent, e);
        }

        public virtual void KeyUp(short keyCode, short shift)
        {
            IActiveBarEvents_KeyUpEvent e = new IActiveBarEvents_KeyUpEvent(keyCode, shift);
            this.parent.RaiseOnKeyUpEvent(this.parent, e);
        }

        public virtual void KeyDown(short keyCode, short shift)
        {
            IActiveBarEvents_KeyDownEvent e = new IActiveBarEvents_KeyDownEvent(keyCode, shift);
            this.parent.RaiseOnKeyDownEvent(this.parent, e);
        }

        /// <summary>
        /// The cancel object goes to the event constructor as received, and nothing is read back
        /// from it after the Raise call returns.
        /// </summary>
        public virtual void PreCustomizeMenu(ReturnBool cancel)
        {
            IActiveBarEvents_PreCustomizeMenuEvent e = new IActiveBarEvents_PreCustomizeMenuEvent(cancel);
            this.parent.RaiseOnPreCustomizeMenu(this.parent, e);
        }

        public virtual void MenuItemExit(Tool tool)
        {
            IActiveBarEvents_MenuItemExitEvent e = new IActiveBarEvents_MenuItemExitEvent(tool);
            this.parent.RaiseOnMenuItemExit(this.parent, e);
        }

        public virtual void MenuItemEnter(Tool tool)
        {
            IActiveBarEvents_MenuItemEnterEvent e = new IActiveBarEvents_MenuItemEnterEvent(tool);
            this.parent.RaiseOnMenuItemEnter(this.parent, e);
        }

        public virtual void MouseExit(Tool tool)
        {
            IActiveBarEvents_MouseExitEvent e = new IActiveBarEvents_MouseExitEvent(tool);
            this.parent.RaiseOnMouseExit(this.parent, e);
        }

        public virtual void MouseEnter(Tool tool)
        {
            IActiveBarEvents_MouseEnterEvent e = new IActiveBarEvents_MouseEnterEvent(tool);
            this.parent.RaiseOnMouseEnterEvent(this.parent, e);
        }

        /// <summary>
        /// DataReady has no arguments, so it is the one callback that sends a plain EventArgs
        /// instead of an event-specific type.
        /// </summary>
        public virtual void DataReady()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnDataReady(this.parent, e);
        }

        public virtual void PreSysMenu(Band band)
        {
            IActiveBarEvents_PreSysMenuEvent e = new IActiveBarEvents_PreSysMenuEvent(band);
            this.parent.RaiseOnPreSysMenu(this.parent, e);
        }

        /// <summary>
        /// All seven error values go to the event object in the order received, and description and
        /// cancelDisplay are not read after RaiseOnError returns.
        /// </summary>
        public virtual void Error(short number, ReturnString description, int scode, string source, string helpFile, int helpContext, ReturnBool cancelDisplay)
        {
            IActiveBarEvents_ErrorEvent e = new IActiveBarEvents_ErrorEvent(number, description, scode, source, helpFile, helpContext, cancelDisplay);
            this.parent.RaiseOnError(this.parent, e);
        }

        public virtual void BandResize(Band band)
        {
            IActiveBarEvents_BandResizeEvent e = new IActiveBarEvents_BandResizeEvent(band);
            this.parent.RaiseOnBandResize(this.parent, e);
        }

        public virtual void BandMove(Band band)
        {
            IActiveBarEvents_BandMoveEvent e = new IActiveBarEvents_BandMoveEvent(band);
            this.parent.RaiseOnBandMove(this.parent, e);
        }

        public virtual void LostFocus(Tool tool)
        {
            IActiveBarEvents_LostFocusEvent e = new IActiveBarEvents_LostFocusEvent(tool);
            this.parent.RaiseOnLostFocusEvent(this.parent, e);
        }

        public virtual void GotFocus(Tool tool)
        {
            IActiveBarEvents_GotFocusEvent e = new IActiveBarEvents_GotFocusEvent(tool);
            this.parent.RaiseOnGotFocusEvent(this.parent, e);
        }

        public virtual void DblClick(Tool tool)
        {
            IActiveBarEvents_DblClickEvent e = new IActiveBarEvents_DblClickEvent(tool);
            this.parent.RaiseOnDblClick(this.parent, e);
        }

        public virtual void BandClose(Band band)
        {
            IActiveBarEvents_BandCloseEvent e = new IActiveBarEvents_BandCloseEvent(band);
            this.parent.RaiseOnBandClose(this.parent, e);
        }

        public virtual void BandOpen(Band band)
        {
            IActiveBarEvents_BandOpenEvent e = new IActiveBarEvents_BandOpenEvent(band);
            this.parent.RaiseOnBandOpen(this.parent, e);
        }

        public virtual void TextChange(Tool tool)
        {
            IActiveBarEvents_TextChangeEvent e = new IActiveBarEvents_TextChangeEvent(tool);
            this.parent.RaiseOnTextChange(this.parent, e);
        }

        public virtual void ComboSelChange(Tool tool)
        {
            IActiveBarEvents_ComboSelChangeEvent e = new IActiveBarEvents_ComboSelChangeEvent(tool);
            this.parent.RaiseOnComboSelChange(this.parent, e);
        }

        public virtual void ComboDrop(Tool tool)
        {
            IActiveBarEvents_ComboDropEvent e = new IActiveBarEvents_ComboDropEvent(tool);
            this.parent.RaiseOnComboDrop(this.parent, e);
        }

        /// <summary>
        /// The name is a ReturnString passed on unchanged, like description in Error.
        /// </summary>
        public virtual void NewToolbar(ReturnString name)
        {
            IActiveBarEvents_NewToolbarEvent e = new IActiveBarEvents_NewToolbarEvent(name);
            this.parent.RaiseOnNewToolbar(this.parent, e);
        }

        /// <summary>
        /// Unlike NewToolbar, the band name arrives as a plain string.
        /// </summary>
        public virtual void Reset(string bandName)
        {
            IActiveBarEvents_ResetEvent e = new IActiveBarEvents_ResetEvent(bandName);
            this.parent.RaiseOnReset(this.parent, e);
        }

        /// <summary>
        /// Some Raise method names end in Event (Click, KeyUp, KeyDown, MouseEnter, GotFocus,
        /// LostFocus) and others do not, so each new callback must use the parent's exact method
        /// name.
        /// </summary>
        public virtual void Click(Tool tool)
        {
            IActiveBarEvents_ClickEvent e = new IActiveBarEvents_ClickEvent(tool);
            this.parent.RaiseOnClickEvent(this.parent, e);
        }
    }
}
