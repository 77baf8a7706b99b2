/*
 * Connects .NET event subscriptions to the control's COM connection point. Each add creates a sink
 * helper, Advises it on one shared connection point, and records the helper with its cookie in one
 * shared list. Each remove scans that list, Unadvises the first helper whose field for that event
 * equals the handler, and drops it. Init looks up the connection point lazily on an add, and
 * removing the last helper of any event releases it and nulls both fields, so a later add starts
 * over. Every accessor takes the same lock on the provider instance, so list, connection point and
 * the Init check change only under it.
 */
using System;
using System.Runtime.InteropServices;
using System.Collections;
namespace ActiveBarLibrary
{
    /// <summary>
    /// Bridges the control's COM connection point to .NET events. Every add accessor gives its
    /// handler its own sink helper and its own Advise call. Every remove accessor finds that helper
    /// again, Unadvises it, and drops it. All events share one helper list and one connection
    /// point.
    /// </summary>
    internal sealed class IActiveBarEvents_EventProvider : IActiveBarEvents_Event, IDisposable
    {
        /// <summary>
        /// Set once by the constructor. It is used only to find the connection point.
        /// </summary>
        UCOMIConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one helper per added handler across all events. It is null before the first Init
        /// and after the last helper is removed.
        /// </summary>
        ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null until the first add and again after the last remove. Adds use it as the signal to
        /// call Init.
        /// </summary>
        UCOMIConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Looks up the events connection point and creates an empty helper list. It runs lazily
        /// from the first add and again after the last handler has been removed. If
        /// FindConnectionPoint throws, m_ConnectionPoint stays null, so the next add tries again.
        /// </summary>
        private void Init()
        {
            // Starts null so that, if FindConnectionPoint throws, nothing is written to
            // m_ConnectionPoint. The field assignment below runs only after the lookup has
            // returned.
            UCOMIConnectionPoint connectionPoint = null;
            Guid eventsGuid;
            // The 16 bytes form the IID of the events interface. The Guid(byte[]) constructor
            // reads them in the in-memory GUID layout, so their order must not change.
            byte[] guidBytes = new byte[16];
            // All 16 slots are assigned one by one. A slot left out would stay zero and give a
            // different IID, and the lookup would then search for that one instead.
            guidBytes[0] = 162;
            guidBytes[1] = 116;
            guidBytes[2] = 248;
            guidBytes[3] = 228;
            guidBytes[4] = 237;
            guidBytes[5] = 86;
            guidBytes[6] = 208;
            guidBytes[7] = 17;
            guidBytes[8] = 156;
            guidBytes[9] = 67;
            guidBytes[10] = 0;
            guidBytes[11] = 160;
            guidBytes[12] = 201;
            guidBytes[13] = 15;
            guidBytes[14] = 41;
            guidBytes[15] = 252;
            // The Guid(byte[]) constructor requires exactly 16 bytes and throws ArgumentException
            // otherwise, which is why the array length is fixed at 16.
            eventsGuid = new System.Guid(guidBytes);
            // The interface identifier is passed by ref because FindConnectionPoint takes it that
            // way. The connection point comes back through the out parameter.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref eventsGuid, out connectionPoint);
            // Written only after FindConnectionPoint returns. Every add skips Init once this field
            // is non-null.
            this.m_ConnectionPoint = connectionPoint;
            // A new list is created on each Init. Helpers from an earlier connection were all
            // removed before the list was set to null, so none are lost.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        /// <summary>
        /// PageChange uses the pattern described on its accessors. Every event below differs only
        /// in its delegate type and the helper field it sets and matches.
        /// </summary>
        public event IActiveBarEvents_PageChangeEventHandler PageChange
        {
            // Example: the first += on any event finds m_ConnectionPoint null, runs Init, gets a
            // cookie from Advise and leaves a list of one helper. A second += on this or another
            // event skips Init and makes the list two long.
            add
            {
                // The lock covers the shared list and connection point for all events, so adds and
                // removes on different events are serialized too. It locks the provider instance
                // itself.
                System.Threading.Monitor.Enter(this);
                // Everything after Enter sits inside try, so an exception from Init or Advise
                // still reaches Exit in finally and the lock is not left held.
                try
                {
                    // A null connection point means either no handler has been added yet or the
                    // last one was removed. Either way, Init must run before Advise.
                    if (this.m_ConnectionPoint == null)
                    {
                        // Once Init returns normally, the list exists, so the Add below has
                        // somewhere to go. If Init throws, the exception leaves the accessor
                        // before any helper is made.
                        this.Init();
                    }
                    // Each handler gets a fresh helper, so N handlers mean N separate Advise
                    // connections. The control calls each one for every event it raises.
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    // Given a starting value only for the declaration. Advise overwrites it
                    // through its out parameter.
                    int cookie = 0;
                    // Advise runs before the helper is stored. If Advise throws, the list is
                    // unchanged and nothing needs undoing.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    // The cookie is the only key Unadvise accepts. It must stay with this helper
                    // until the handler is removed.
                    sinkHelper.m_dwCookie = cookie;
                    // Only this one delegate field is set. That is how remove later tells which
                    // event the helper serves.
                    sinkHelper.m_PageChangeDelegate = value;
                    // The list order is the order handlers were added. Remove scans from the
                    // front, so among equal handlers the earliest is detached first.
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            // Example: with helpers [KeyDown A, PageChange B, PageChange C], removing B reads
            // count 3. Index 0 is skipped because it holds no PageChange delegate, and index 1
            // matches. RemoveAt(1) leaves [KeyDown A, PageChange C], B's cookie is Unadvised, and
            // since 3 > 1 the loop breaks with the connection point kept.
            remove
            {
                // Takes the same lock as every add, so a concurrent add cannot append or run Init
                // while this scan reads count and indexes the list.
                System.Threading.Monitor.Enter(this);
                try
                {
                    // The count is taken once, before anything is removed. The loop stops at the
                    // first match, so RemoveAt never shifts an element the loop has yet to visit.
                    // If the list is empty or nothing matches, no sink is touched.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    // Guards the do-while, whose body would otherwise read index 0 of an empty or
                    // absent list before the loop condition is first tested.
                    if (index < count)
                    {
                        do
                        {
                            // The cast relies on the list holding only sink helpers. Every add in
                            // this class stores nothing else in it.
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            // Each helper carries only the delegate of the event it was added for,
                            // so the null check skips helpers that belong to other events. Equals
                            // compares target and method, so a separately created delegate for the
                            // same method still matches. If the same handler was added twice, each
                            // remove detaches only one of the two sinks. A null handler is never
                            // matched here.
                            if (sinkHelper.m_PageChangeDelegate != null && sinkHelper.m_PageChangeDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                // The helper is taken out of the list before Unadvise. If Unadvise
                                // throws, the exception propagates, the lock is still released in
                                // finally, and the helper is no longer tracked.
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // count was read before RemoveAt, so count > 1 means at least one
                                // helper remains, for this event or any other. The connection
                                // point stays alive in that case. Example: with Click and KeyUp
                                // handlers added, count is 2 when removing Click, so only that
                                // sink is detached.
                                if (count > 1)
                                {
                                    break;
                                }
                                // Reached only when the helper just removed was the last one in
                                // the list. The connection point is released and both fields are
                                // cleared. m_ConnectionPoint being null is what makes the next add
                                // call Init again.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                // Nulling the list as well makes a later remove see count 0 and
                                // return at once. Init builds a new list on the next add.
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            // The index advances only when the helper does not match. A match
                            // always leaves the loop through break.
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// KeyUp handlers are stored in m_KeyUpDelegate. Removing one never affects a KeyDown sink,
        /// even if both use the same method, because only m_KeyUpDelegate is compared.
        /// </summary>
        public event IActiveBarEvents_KeyUpEventHandler KeyUp
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    // If this Advise throws on the very first add, Init has already stored the
                    // connection point and an empty list. The next add then finds
                    // m_ConnectionPoint set, skips Init and tries Advise again on the same
                    // connection point.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_KeyUpDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example: with one KeyDown helper at index 0 and one KeyUp helper at index 1,
                    // count is 2. Index 0 is skipped, index 1 matches, and the connection point
                    // survives because 2 > 1.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_KeyUpDelegate != null && sinkHelper.m_KeyUpDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                // Only a list that held exactly one helper before this remove gets
                                // here. This KeyUp handler was therefore the sole subscriber of
                                // any event.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// KeyDown handlers are stored in m_KeyDownDelegate. Each add opens its own connection, so
        /// the same handler added twice runs twice per key press until it is removed twice.
        /// </summary>
        public event IActiveBarEvents_KeyDownEventHandler KeyDown
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    // The handler goes into the KeyDown field only. That keeps this helper from
                    // matching any other event's remove scan, since each scan tests only its own
                    // field.
                    sinkHelper.m_KeyDownDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            // Example: KeyDown handler h added twice gives helpers [h#1, h#2]. The first remove
            // sees count 2, detaches h#1 and breaks. The second sees count 1, detaches h#2, and
            // releases the connection point because 1 is not above 1.
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            // Delegate equality follows the usual .NET rules. Two delegates for
                            // the same instance method on different objects are not equal, so
                            // removing one object's handler leaves the other's sink attached.
                            if (sinkHelper.m_KeyDownDelegate != null && sinkHelper.m_KeyDownDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// PreCustomizeMenu handlers are stored in m_PreCustomizeMenuDelegate. Removing the last
        /// one releases the connection point only if no other event still has a helper in the list.
        /// </summary>
        public event IActiveBarEvents_PreCustomizeMenuEventHandler PreCustomizeMenu
        {
            // The null test and Init both run under the lock. Two threads adding at once therefore
            // cannot both see null and look up the connection point twice.
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_PreCustomizeMenuDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            // Example: with list [PreCustomizeMenu p, Click c], removing p reads count 2 and
            // matches at index 0. That leaves [c] and breaks, so Click keeps its sink and the
            // connection point is not released.
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            // If value is null, Equals(null) is false for every stored delegate. A
                            // remove of null therefore scans the whole list and leaves it
                            // untouched.
                            if (sinkHelper.m_PreCustomizeMenuDelegate != null && sinkHelper.m_PreCustomizeMenuDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// MenuItemExit handlers are stored in m_MenuItemExitDelegate. Matching uses delegate
        /// equality, so a new delegate for the same target and method removes it.
        /// </summary>
        public event IActiveBarEvents_MenuItemExitEventHandler MenuItemExit
        {
            // Each handler needs its own helper because a helper holds one cookie. Unadvise later
            // takes exactly that cookie to end that one subscription.
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_MenuItemExitDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Count is the size of the whole shared list, not the number of MenuItemExit
                    // helpers. A list of five helpers with one MenuItemExit among them yields 5
                    // here.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            // Equals on a multicast delegate compares whole invocation lists. If a
                            // combined delegate was added, only an equal combined delegate removes
                            // it, and removing one part of it alone finds no match.
                            if (sinkHelper.m_MenuItemExitDelegate != null && sinkHelper.m_MenuItemExitDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// MenuItemEnter handlers are stored in m_MenuItemEnterDelegate. Adding after a full
        /// removal calls Init again, which builds a new list and looks up the connection point
        /// anew.
        /// </summary>
        public event IActiveBarEvents_MenuItemEnterEventHandler MenuItemEnter
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    // Cookies are meaningful only to the connection point that issued them. After
                    // a full release and a fresh Init, every cookie in the new list comes from the
                    // newly looked-up connection point.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_MenuItemEnterDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example where nothing matches: the list holds one Click helper, so count is
                    // 1. Index 0 is tested and its MenuItemEnter field holds nothing. Index
                    // becomes 1 and the loop ends with no Unadvise and no release.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_MenuItemEnterDelegate != null && sinkHelper.m_MenuItemEnterDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                // ReleaseComObject lowers the reference count of the runtime
                                // callable wrapper for the connection point. Setting the field to
                                // null right after keeps this class from using that wrapper again.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// MouseExit handlers are stored in m_MouseExitDelegate. Removing a handler that was never
        /// added leaves every sink connected.
        /// </summary>
        public event IActiveBarEvents_MouseExitEventHandler MouseExit
        {
            // Init runs lazily here rather than in the constructor. A provider whose events are
            // never subscribed therefore never asks the container for a connection point.
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    // The helper object itself is passed as the sink, so the helper, not the
                    // provider, is what the connection point calls back.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_MouseExitDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // The null check on the list covers the state before any add and after a full
                    // release. In both, the list field is null and count becomes 0.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_MouseExitDelegate != null && sinkHelper.m_MouseExitDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// MouseEnter handlers are stored in m_MouseEnterDelegate. The lock is shared with every
        /// other event, so this add waits for any add or remove in progress.
        /// </summary>
        public event IActiveBarEvents_MouseEnterEventHandler MouseEnter
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_MouseEnterDelegate = value;
                    // Add puts the helper at the end, so its index equals the list count before
                    // the call. A later remove of an earlier helper shifts it one place toward the
                    // front.
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example: with list [MouseEnter a, MouseEnter b, Reset r], removing b reads
                    // count 3. It skips a because a does not equal b, matches b at index 1,
                    // Unadvises b, and breaks since 3 > 1.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_MouseEnterDelegate != null && sinkHelper.m_MouseEnterDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                // Count was 1, so the removed MouseEnter helper was the only entry
                                // in the list. Its Unadvise above has already run, so no listed
                                // cookie remains on this connection point when it is released.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// DataReady handlers are stored in m_DataReadyDelegate. Each add costs one Advise call on
        /// the control.
        /// </summary>
        public event IActiveBarEvents_DataReadyEventHandler DataReady
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // The test is on the connection point, not the list. Init sets the two
                    // together, and the last remove clears them together.
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    // The connection point chooses the cookie during Advise. The provider does not
                    // interpret it and only hands it back to Unadvise.
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_DataReadyDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Count is read once, so the loop bound does not change mid-scan. The lock
                    // keeps adds and other removes out, so the list keeps that size until the
                    // RemoveAt below.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_DataReadyDelegate != null && sinkHelper.m_DataReadyDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// PreSysMenu handlers are stored in m_PreSysMenuDelegate. If Advise fails, no helper is
        /// recorded, so there is nothing to remove later.
        /// </summary>
        public event IActiveBarEvents_PreSysMenuEventHandler PreSysMenu
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    // The handler is stored as given, so remove compares against the same delegate
                    // that was stored at add time.
                    sinkHelper.m_PreSysMenuDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example: removing a PreSysMenu handler when only Click handlers exist reads
                    // count equal to the number of Click helpers. No helper has a PreSysMenu
                    // delegate set, so every Click sink stays advised.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_PreSysMenuDelegate != null && sinkHelper.m_PreSysMenuDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                // Reached with count 1, so the removed PreSysMenu helper was alone
                                // in the list. After this, any later remove on any event sees a
                                // null list and returns at once.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// Error handlers are stored in m_ErrorDelegate. Like every event here, each one has its
        /// own cookie, and that cookie alone is passed to Unadvise.
        /// </summary>
        public event IActiveBarEvents_ErrorEventHandler Error
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example: on a fresh provider, the first Error add triggers Init. A later
                    // Click add then reuses the same connection point and list.
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_ErrorDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example: with handlers e1 and e2 on Error and nothing else, removing e2
                    // reads count 2. It skips e1 at index 0, matches at index 1, and breaks, so
                    // the connection point stays for e1.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_ErrorDelegate != null && sinkHelper.m_ErrorDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                // If Unadvise above threw, this line is not reached. The list is
                                // then empty but still set, and the connection point is not
                                // released, so the next add skips Init and advises on the same
                                // connection point.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// BandResize handlers are stored in m_BandResizeDelegate. Removal detaches only the first
        /// matching helper in the order handlers were added.
        /// </summary>
        public event IActiveBarEvents_BandResizeEventHandler BandResize
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // The check runs on each add, but Init runs only when no connection point is
                    // held. A provider with any live helper skips it.
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    // A new helper is made on each add. Two adds of the same BandResize handler
                    // therefore produce two helpers with two distinct cookies.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_BandResizeDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example: with list [BandResize r, BandResize r, Click c], removing r reads
                    // count 3 and matches index 0. That leaves [r, c] and breaks, so one
                    // BandResize sink for r stays advised.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_BandResizeDelegate != null && sinkHelper.m_BandResizeDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// BandMove handlers are stored in m_BandMoveDelegate. The connection point stays alive
        /// while handlers of any other event remain.
        /// </summary>
        public event IActiveBarEvents_BandMoveEventHandler BandMove
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    // This add writes two helper fields: m_dwCookie above and m_BandMoveDelegate
                    // here.
                    sinkHelper.m_BandMoveDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example with three different events: with list [BandMove m, LostFocus f,
                    // Click c], removing m reads count 3, matches at index 0 and breaks. That
                    // leaves f and c advised on the same connection point.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_BandMoveDelegate != null && sinkHelper.m_BandMoveDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                // The remove accessors are the only places in this class that call
                                // ReleaseComObject on the connection point wrapper.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// LostFocus handlers are stored in m_LostFocusDelegate. Helpers for other events are
        /// skipped because their m_LostFocusDelegate is null.
        /// </summary>
        public event IActiveBarEvents_LostFocusEventHandler LostFocus
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    // The cookie is stored before the helper joins the list. Any helper a remove
                    // can find therefore already carries the cookie Unadvise needs.
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_LostFocusDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example: on a provider where no handler was ever added, the list is null.
                    // Count is 0, the if skips the loop, and the lock is released with nothing
                    // done.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_LostFocusDelegate != null && sinkHelper.m_LostFocusDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// GotFocus handlers are stored in m_GotFocusDelegate. A null handler still gets its own
        /// Advise, but this remove never matches it.
        /// </summary>
        public event IActiveBarEvents_GotFocusEventHandler GotFocus
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_GotFocusDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example: GotFocus g and LostFocus l are both added with the same method.
                    // Removing g from GotFocus tests only m_GotFocusDelegate, so it detaches g's
                    // helper and l stays advised.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_GotFocusDelegate != null && sinkHelper.m_GotFocusDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // Count here is the size before removal. With [g] alone it is 1,
                                // so the branch falls through to the release below, while [g, l]
                                // gives 2 and breaks.
                                if (count > 1)
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// DblClick handlers are stored in m_DblClickDelegate. It is separate from Click, so
        /// removing one never detaches the other.
        /// </summary>
        public event IActiveBarEvents_DblClickEventHandler DblClick
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_DblClickDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example: Click c and DblClick d use the same method. Removing d from
                    // DblClick reads count 2, skips c's helper because its DblClick field holds
                    // nothing, matches d and breaks.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_DblClickDelegate != null && sinkHelper.m_DblClickDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                // Unadvise uses the connection point field. It is still set here
                                // because a non-empty list means Init has run and no release has
                                // happened since.
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// BandClose handlers are stored in m_BandCloseDelegate. Only the sink removed here is
        /// Unadvised; the others keep their cookies.
        /// </summary>
        public event IActiveBarEvents_BandCloseEventHandler BandClose
        {
            // Example: adding a BandClose handler and then a BandOpen handler gives a list of two.
            // Each helper has its own cookie from the same connection point.
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_BandCloseDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example: with list [BandOpen o, BandClose x], removing x reads count 2.
                    // Index 0 fails because o's BandClose field is empty, and index 1 matches. x
                    // is Unadvised and the loop breaks with o still attached.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_BandCloseDelegate != null && sinkHelper.m_BandCloseDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// BandOpen handlers are stored in m_BandOpenDelegate. If no handler exists yet, the first
        /// add runs Init before Advise.
        /// </summary>
        public event IActiveBarEvents_BandOpenEventHandler BandOpen
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    // On a provider whose last helper was removed earlier, this Advise runs on the
                    // connection point Init has just looked up again, not on the released one.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_BandOpenDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example with a single BandOpen helper: count is 1 and index 0 matches.
                    // RemoveAt leaves an empty list and Unadvise runs. Since 1 > 1 is false, the
                    // connection point is released and both fields are cleared.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_BandOpenDelegate != null && sinkHelper.m_BandOpenDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// TextChange handlers are stored in m_TextChangeDelegate. Removing the only helper in the
        /// whole list also releases the connection point.
        /// </summary>
        public event IActiveBarEvents_TextChangeEventHandler TextChange
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    // Once this helper is in the list, it counts toward the list's size. Removing
                    // another event's helper will then not release the connection point while this
                    // one stays.
                    sinkHelper.m_TextChangeDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example: with list [TextChange t], removing a different TextChange handler u
                    // reads count 1. t does not equal u, index becomes 1 and the loop ends, so t
                    // stays and nothing is released.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_TextChangeDelegate != null && sinkHelper.m_TextChangeDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// ComboSelChange handlers are stored in m_ComboSelChangeDelegate. Matching follows
        /// delegate equality, not reference identity.
        /// </summary>
        public event IActiveBarEvents_ComboSelChangeEventHandler ComboSelChange
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_ComboSelChangeDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example: a handler for a static method is added once. A newly created
                    // delegate for that same static method matches it here, since both have a null
                    // target and the same method.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_ComboSelChangeDelegate != null && sinkHelper.m_ComboSelChangeDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // A single ComboSelChange helper in a list of four gives count 4
                                // here. Its removal therefore breaks without touching the
                                // connection point.
                                if (count > 1)
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// ComboDrop handlers are stored in m_ComboDropDelegate. Each add appends to the shared
        /// list that all events scan on removal.
        /// </summary>
        public event IActiveBarEvents_ComboDropEventHandler ComboDrop
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // If another thread's remove has just released the connection point, this add
                    // enters the lock after it. It then sees null and runs Init again before
                    // Advise.
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_ComboDropDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example: with list [ComboDrop d, ComboDrop d, ComboDrop d], each remove of d
                    // matches index 0 in turn. The three removes read counts 3, 2 and 1, and only
                    // the third releases the connection point.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_ComboDropDelegate != null && sinkHelper.m_ComboDropDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// NewToolbar handlers are stored in m_NewToolbarDelegate. Removal breaks after the first
        /// match, so duplicate handlers need one remove each.
        /// </summary>
        public event IActiveBarEvents_NewToolbarEventHandler NewToolbar
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_NewToolbarDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example: with list [Reset r, NewToolbar n], removing n reads count 2. Index
                    // 0 has no NewToolbar delegate and index 1 matches. RemoveAt(1) leaves [r] and
                    // the loop breaks.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_NewToolbarDelegate != null && sinkHelper.m_NewToolbarDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// Reset handlers are stored in m_ResetDelegate. The count checked during removal includes
        /// helpers of every event, not just Reset.
        /// </summary>
        public event IActiveBarEvents_ResetEventHandler Reset
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    // Reset handlers use the same connection point as every other event. This
                    // Advise adds one more sink to it rather than opening a separate connection
                    // for Reset.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_ResetDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example: with list [Click c, Reset r], removing r reads count 2 even though
                    // only one Reset helper exists. It matches at index 1 and keeps the connection
                    // point for c.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_ResetDelegate != null && sinkHelper.m_ResetDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// Click handlers are stored in m_ClickDelegate. Like the other events, the helper is added
        /// to the list only after Advise has returned its cookie.
        /// </summary>
        public event IActiveBarEvents_ClickEventHandler Click
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example: once Init has run for an earlier handler of any event, Click adds
                    // skip this block and go straight to Advise on the existing connection point.
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IActiveBarEvents_SinkHelper sinkHelper = new IActiveBarEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_ClickDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Example: a Click handler sits last in a list of four. Removing it reads
                    // count 4, tests indexes 0 to 2 without a match, matches at index 3 and
                    // breaks.
                    int count = this.m_aEventSinkHelpers == null ? 0 : this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (index < count)
                    {
                        do
                        {
                            IActiveBarEvents_SinkHelper sinkHelper = (IActiveBarEvents_SinkHelper)this.m_aEventSinkHelpers[index];
                            if (sinkHelper.m_ClickDelegate != null && sinkHelper.m_ClickDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            ++index;
                        } while (index < count);
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        /// <summary>
        /// Only stores the container; no connection is made until a handler is added. A container
        /// that does not implement the connection point container interface makes the cast throw
        /// InvalidCastException.
        /// </summary>
        public IActiveBarEvents_EventProvider(System.Object container)
        {
            // Init later calls FindConnectionPoint on this container. The same container therefore
            // serves every fresh Init after a full removal.
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.UCOMIConnectionPointContainer)container;
        }
        /// <summary>
        /// Only suppresses finalization. Sinks already advised stay connected, and each one is
        /// detached only through its event's remove accessor.
        /// </summary>
        public void Dispose()
        {
            // The list and the connection point field are not cleared here. A later remove can
            // still find its helper and Unadvise it.
            System.GC.SuppressFinalize(this);
        }
    }
}
