#pragma warning disable 108

namespace DaldaTor {
    /// <summary>
    /// One provider wraps one connection point container. Every event declared here shares a single
    /// connection point and a single helper list. Each subscription, to whichever event, gets its
    /// own sink helper and its own Advise cookie, and handlers are never combined into a multicast
    /// delegate here.
    /// </summary>
    sealed class __KBIOMAXdll_EventProvider : __KBIOMAXdll_Event, System.IDisposable {

        /// <summary>
        /// Set only by the constructor and read only by Init. It must stay usable for as long as
        /// handlers can still be added, including after a full release, because each later add
        /// looks the connection point up again here.
        /// </summary>
        System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Holds one sink helper per live subscription across all events, in the order they were
        /// added. It is null before the first add and again after the last remove. Init creates it
        /// together with the connection point, and the remove path and Dispose clear it together
        /// with the connection point.
        /// </summary>
        System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Null means no sink is currently advised. The add accessors test this field and the
        /// remove accessors test the helper list. Both are set and cleared in the same step, so the
        /// two tests see the same state.
        /// </summary>
        System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Runs under the lock, from an add accessor, whenever the connection point is null. That
        /// is true on the first subscription and again after the last unsubscribe, so a new
        /// subscription after a full release starts with a fresh connection point and an empty
        /// list.
        /// </summary>
        void Init() {
            // Held in a local instead of being written straight into the field, so the field
            // changes only after the lookup has returned. The out parameter overwrites this
            // initial null.
            System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
            // Interface identifier of the outgoing event interface that the sink helper
            // implements. FindConnectionPoint finds the connection point by this value.
            System.Guid iid = typeof(PrKBIOMAXctl.__KBIOMAXctl).GUID;

            // The identifier is passed by ref and the connection point comes back through the out
            // parameter. A failing result surfaces as an exception before m_ConnectionPoint or the
            // list is touched, so the provider stays in its unsubscribed state.
            m_ConnectionPointContainer.FindConnectionPoint(ref iid, out connectionPoint);
            // Assigned before the list is created. Init is called only from add accessors while
            // they hold the provider lock, so no other accessor sees the connection point set
            // while the list is not yet in place.
            m_ConnectionPoint = connectionPoint;
            // Reached only while m_ConnectionPoint is null. On the shown paths the list is null at
            // that point too, so no live helper is dropped by this assignment.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Subscribing advises a new sink helper that carries only this handler. Unsubscribing
        /// unadvises that helper, and unsubscribing the very last handler of any event also
        /// releases the connection point.
        /// </summary>
        public event __KBIOMAXdll_AnsInputFPEventHandler AnsInputFP {
            // Runs for each += on AnsInputFP, with the handler as value. The provider keeps no
            // delegate field per event, so the sink helpers in the list are the only record of who
            // subscribed.
            add {
                // The same lock guards every add and remove accessor on this provider. Lazy setup,
                // Advise and list changes therefore never interleave between events.
                lock (this) {
                    // Lazy lookup: no connection point exists until the first handler is added, or
                    // after the last handler was removed.
                    if (m_ConnectionPoint == null) {
                        // If FindConnectionPoint throws inside Init, the exception leaves this
                        // accessor with m_ConnectionPoint still null, no helper created and
                        // nothing advised. The next add simply tries the lookup again.
                        Init();
                    }
                    // A fresh helper for every add, even when the same delegate is added twice.
                    // Each copy gets its own cookie and must be removed separately.
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    // The zero is only a starting value, because Advise writes the real cookie
                    // through its out parameter. A throwing Advise skips the assignment to
                    // m_dwCookie, so this path never stores the zero on a listed helper.
                    int cookie = 0;

                    // Advise runs before anything is stored. If it throws, the helper is neither
                    // given a delegate nor put in the list, so the list only ever holds advised
                    // sinks.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    // The cookie is the only key Unadvise accepts for this sink, so it is kept on
                    // the helper that the remove loop finds.
                    sinkHelper.m_dwCookie = cookie;
                    // Only this one delegate field is set on the helper. Remove loops for other
                    // events test their own field, find it null and skip this helper.
                    sinkHelper.m_AnsInputFPDelegate = value;
                    // Added only after Advise succeeded, so every listed helper has a valid
                    // cookie.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            // Runs for each -= on AnsInputFP. It never throws for an unknown handler. An unmatched
            // remove falls through the loop without touching the list or the connection point.
            remove {
                // Taken before the null test, so an add on another thread cannot run Init or
                // append a helper between the test and the scan. The count read below therefore
                // matches the list being scanned.
                lock (this) {
                    // A null list means nothing was ever added, or the last subscription was
                    // already removed. Removing is then a no-op.
                    if (m_aEventSinkHelpers == null) {
                        // The early return also covers the state after Dispose, which nulls the
                        // list just as the last remove does.
                        return;
                    }

                    // Read once, before anything is removed. It therefore still counts the helper
                    // about to be removed, and the release test below relies on that.
                    int count = m_aEventSinkHelpers.Count;
                    // A linear scan over the helpers of all events, not only this one. Example:
                    // with an OnKey helper at index 0 and an AnsInputFP helper at index 1, the
                    // first iteration skips OnKey because its m_AnsInputFPDelegate is null, and
                    // the second finds the match. If the very first Advise threw after Init
                    // created the list, count is 0 and the body never runs.
                    for (int i = 0; i < count; i++) {
                        // Every entry is a sink helper, because only the add accessors put items
                        // in the list.
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // Equals on delegates compares target and method, so a different delegate
                        // instance for the same method on the same object still matches. Only the
                        // first match is removed, so a handler added twice needs two removes. A
                        // handler that was never added, or was added to a different event, leaves
                        // everything unchanged.
                        if (sinkHelper.m_AnsInputFPDelegate != null && sinkHelper.m_AnsInputFPDelegate.Equals(value)) {
                            // The loop does not adjust i or count after removing an item. That is
                            // sound only because the break below ends the loop right after the
                            // removal.
                            m_aEventSinkHelpers.RemoveAt(i);

                            // Unadvise is called with the cookie from the Advise that created this
                            // helper. The helper already left the list in the step above.
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            // count is the list size before RemoveAt, so count == 1 means the
                            // helper just removed was the last one for any event on this provider,
                            // not just for this event. Example: handlers on AnsInputFP, OnKey and
                            // FrameError give a count of 3. Removing two of them leaves one helper
                            // and keeps the connection point. Removing the last one sees count 1
                            // and releases it.
                            if (count == 1) {
                                // Drops this wrapper's reference to the connection point. The
                                // field is nulled next, so the next add goes through Init and
                                // looks the connection point up again.
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                // Nulled after the release call, so no later accessor can reach
                                // the released wrapper through this field.
                                m_ConnectionPoint = null;
                                // The list is cleared together with the connection point. A later
                                // remove then returns early instead of calling Unadvise on the
                                // released connection point, and the next add rebuilds both
                                // through Init.
                                m_aEventSinkHelpers = null;
                            }
                            // Example: with count 3 and a match at index 0, the list shrinks to
                            // two items. Without this break, i would go on to 2 and read past the
                            // end of the shorter list.
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same subscribe and unsubscribe scheme as AnsInputFP, keyed on m_AnsOutputUARTDelegate.
        /// It shares the provider's single connection point and helper list.
        /// </summary>
        public event __KBIOMAXdll_AnsOutputUARTEventHandler AnsOutputUART {
            // Each += on AnsOutputUART lands here. value is the handler being subscribed, and it
            // is stored on a new helper exactly as given.
            add {
                lock (this) {
                    // Testing m_ConnectionPoint, not the list, decides whether a lookup is needed.
                    // Because the remove path and Dispose clear both under this lock, either test
                    // would agree here.
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // Advise hands the helper to the connection point as a sink, and the
                    // connection point keeps that sink until Unadvise is called with the cookie
                    // returned here.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsOutputUARTDelegate = value;
                    // List order is add order across all events. Remove scans from index 0, so of
                    // two equal handlers the older helper is dropped first.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: one AnsOutputUART helper and nothing else gives count 1, so
                    // removing it releases the connection point. With a second helper for any
                    // event, count is 2 and the connection point stays.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // A helper created by another event's add leaves m_AnsOutputUARTDelegate
                        // null, so the null test skips it before Equals is called.
                        if (sinkHelper.m_AnsOutputUARTDelegate != null && sinkHelper.m_AnsOutputUARTDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            // If Unadvise throws, the exception leaves the lock after the helper
                            // has left the list, and the release step below does not run.
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                // Clearing the list here makes the remove accessors of all events
                                // return early until the next add rebuilds it.
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsInputUARTDelegate. A remove here never matches a helper added
        /// for AnsOutputUART, since that helper leaves this field null.
        /// </summary>
        public event __KBIOMAXdll_AnsInputUARTEventHandler AnsInputUART {
            // Each += on AnsInputUART adds exactly one entry to the shared list, whatever was
            // added before.
            add {
                // This is the same monitor that Dispose takes, so an add cannot interleave with a
                // Dispose that is unadvising helpers.
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    // The helper is created before Advise so that the connection point has an
                    // object to hold as the sink. If Advise fails, nothing else refers to this
                    // helper.
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    // Example: if Advise returns cookie 7, that 7 is stored here and later passed
                    // to Unadvise(7) when the matching remove runs.
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsInputUARTDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Reading Count before the loop fixes its bound. The loop never sees the list
                    // change length, because it ends at the first RemoveAt.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // Delegate equality is used, so a method group written again for the same
                        // instance method on the same object still matches. The same method on a
                        // different object does not.
                        if (sinkHelper.m_AnsInputUARTDelegate != null && sinkHelper.m_AnsInputUARTDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                // ReleaseComObject is called only when the connection point is a
                                // runtime callable wrapper. If it is a managed object, only the
                                // reference below is dropped.
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsUserNumDelegate. Removing the last handler of this event
        /// releases the connection point only if no other event still has a helper.
        /// </summary>
        public event __KBIOMAXdll_AnsUserNumEventHandler AnsUserNum {
            // Subscriptions here stay independent of those on other events even when the same
            // handler is used, because each add sets only m_AnsUserNumDelegate on a new helper.
            add {
                lock (this) {
                    // After a full release m_ConnectionPoint is null again, so this branch reruns
                    // FindConnectionPoint on the container stored by the constructor.
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // Called while the provider lock is held, so adds and removes on other threads
                    // wait until Advise returns.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsUserNumDelegate = value;
                    // Example: three adds of the same handler here produce three helpers with
                    // three cookies. The list grows by three, and three removes are needed to take
                    // them all out.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // count covers the helpers of every event. Only a count of 1 at a matching
                    // removal leads to the release below.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // A null value never matches, because Equals(null) on a delegate returns
                        // false. Removing null therefore changes nothing.
                        if (sinkHelper.m_AnsUserNumDelegate != null && sinkHelper.m_AnsUserNumDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            // The cookie stored by the add for this helper identifies the advise
                            // being ended. The cookies of other helpers stay valid.
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                // After this, m_aEventSinkHelpers stays null until the next add
                                // runs Init, which creates a new empty list instead of reusing
                                // this one.
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsUserGetDelegate. Adding the same handler twice advises two
        /// sinks, so it is invoked once per sink.
        /// </summary>
        public event __KBIOMAXdll_AnsUserGetEventHandler AnsUserGet {
            // The cost of an add does not depend on the list size: it appends one helper at the
            // end after a single Advise.
            add {
                lock (this) {
                    // While any helper is listed, m_ConnectionPoint stays non-null and this test
                    // is false, so Init runs only when a subscription period begins.
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // If Advise throws, the exception propagates to the code using +=, and the
                    // provider keeps its earlier list contents and connection point.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsUserGetDelegate = value;
                    // The helper added here stays reachable from the provider through the list
                    // until a matching remove, the last removal, or Dispose clears it.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: helpers for AnsUserGet and AnsUserChk give count 2. Removing the
                    // AnsUserGet handler leaves the connection point advised for AnsUserChk.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // Only m_AnsUserGetDelegate is compared, so a helper for another event
                        // that holds the same delegate is left alone.
                        if (sinkHelper.m_AnsUserGetDelegate != null && sinkHelper.m_AnsUserGetDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                // Reached only when no other helper remains in the list, so no
                                // listed advise is left on the connection point being released.
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // The break also stops the loop from visiting the helpers of other
                            // events that lie beyond the match.
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsUserChkDelegate. A remove before any add returns at the
        /// null-list check.
        /// </summary>
        public event __KBIOMAXdll_AnsUserChkEventHandler AnsUserChk {
            // Called once per += on AnsUserChk. Nothing is combined with earlier handlers.
            add {
                // Any code outside the class that locks on this provider instance takes the same
                // monitor and waits alongside these accessors.
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    // The cookie is copied onto the helper before the delegate is set and before
                    // the list insertion, so a listed helper always carries the cookie its own
                    // Advise returned.
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsUserChkDelegate = value;
                    // A null value is advised and listed like any other. Every remove loop
                    // requires a non-null field before comparing, so such a helper is unadvised
                    // only by Dispose.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: an AnsUserChk helper on its own gives count 1. Its removal releases
                    // everything, and the next add on any event calls Init again.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // The scan continues past helpers whose m_AnsUserChkDelegate is null or
                        // unequal, so a handler subscribed to AnsUserGet is never found here.
                        if (sinkHelper.m_AnsUserChkDelegate != null && sinkHelper.m_AnsUserChkDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                // Nulling the list ends this subscription period. Removes that
                                // follow return early at the null check.
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsUserAddDelegate. If Advise throws, the subscription is not
        /// recorded and nothing needs undoing.
        /// </summary>
        public event __KBIOMAXdll_AnsUserAddEventHandler AnsUserAdd {
            // value becomes the only delegate on a new helper. The same handler may also be
            // subscribed to other events through their own helpers.
            add {
                lock (this) {
                    // Both a first add and an add after Dispose see null here, because Dispose
                    // clears the connection point too.
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // The out cookie identifies this advise on this connection point. That is how
                    // two helpers for the same handler are told apart at removal.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsUserAddDelegate = value;
                    // Insertion happens last, so a failure in any earlier step leaves no
                    // half-built helper in the list.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: helpers for AnsUserAdd, AnsUserDel and AnsUserDelAll give count 3.
                    // Removing the AnsUserAdd handler leaves two helpers and keeps the connection
                    // point.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // The field check comes first, so Equals is never called on a null field.
                        if (sinkHelper.m_AnsUserAddDelegate != null && sinkHelper.m_AnsUserAddDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            // Unadvise ends only this helper's connection. Other helpers advised
                            // on the same connection point stay advised.
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                // The release is guarded by IsComObject because ReleaseComObject
                                // throws ArgumentException for objects that are not COM wrappers.
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsUserDelDelegate. One remove drops only the first matching
        /// helper in list order.
        /// </summary>
        public event __KBIOMAXdll_AnsUserDelEventHandler AnsUserDel {
            // An add here is not merged with earlier AnsUserDel handlers. Each handler becomes a
            // separate advise on the connection point.
            add {
                lock (this) {
                    // m_ConnectionPoint is read here under the lock, so a concurrent remove cannot
                    // null it between this test and the Advise below.
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    // Example: if Advise returns cookie 2, the helper keeps 2 regardless of where
                    // it ends up in the list.
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsUserDelDelegate = value;
                    // A helper's index can change later as earlier helpers are removed. The remove
                    // loop therefore searches by delegate each time instead of relying on stored
                    // positions.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: AnsUserDel subscribed twice with handler h gives count 2. The first
                    // remove drops index 0 and keeps the connection point. The second sees count 1
                    // and releases it.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // Matching by Equals instead of by reference lets a remove made with a
                        // freshly created delegate, such as the method group written again, find
                        // its helper.
                        if (sinkHelper.m_AnsUserDelDelegate != null && sinkHelper.m_AnsUserDelDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            // The connection point is still valid here, because the release
                            // happens only below, after this Unadvise.
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsUserDelAllDelegate. Its helper counts toward the shared total
        /// that decides when the connection point is released.
        /// </summary>
        public event __KBIOMAXdll_AnsUserDelAllEventHandler AnsUserDelAll {
            // A handler on AnsUserDelAll keeps the shared connection point alive for all other
            // events too, because the release waits for the list to empty.
            add {
                // While this lock is held, no remove on another event can release the connection
                // point that the Advise below is about to use.
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // The helper is now linked to the connection point as a sink as well as to
                    // this provider's list. The matching remove undoes both links.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsUserDelAllDelegate = value;
                    // Example: with AnsUserGet and AnsUserDelAll helpers already listed, this add
                    // puts the new helper at index 2.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: if this is the only helper, count is 1 and its removal clears both
                    // fields. The next += on AnsUserDelAll starts again at Init.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // A handler added twice here is removed one copy per call, the copy with
                        // the lowest index first.
                        if (sinkHelper.m_AnsUserDelAllDelegate != null && sinkHelper.m_AnsUserDelAllDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                // After ReleaseComObject, the wrapper held in m_ConnectionPoint is
                                // not used again, because the field is overwritten with null next.
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsGetCrashInfoDelegate. It shares one connection point with
        /// every other event here.
        /// </summary>
        public event __KBIOMAXdll_AnsGetCrashInfoEventHandler AnsGetCrashInfo {
            // This add can call Init. If FindConnectionPoint fails there, the add throws and no
            // handler is recorded.
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // Holding the lock across Advise keeps the list and the set of advised sinks
                    // in step. Another thread sees either neither change or both.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsGetCrashInfoDelegate = value;
                    // The list here is the one Init created for this subscription period. A list
                    // dropped by an earlier release is never reused.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: AnsGetCrashInfo and AnsClearCrashInfo, each with one handler, give
                    // count 2. Removing the AnsGetCrashInfo handler unadvises one sink and keeps
                    // the connection point for the other.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // value comes from the -= expression. A handler that was never added to
                        // AnsGetCrashInfo finds no helper, and the loop ends without any change.
                        if (sinkHelper.m_AnsGetCrashInfoDelegate != null && sinkHelper.m_AnsGetCrashInfoDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            // Unadvise needs the same connection point that the helper was advised
                            // on. That holds because the field is replaced only after the list has
                            // been emptied.
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsClearCrashInfoDelegate. Removing a handler that was never
        /// added changes nothing.
        /// </summary>
        public event __KBIOMAXdll_AnsClearCrashInfoEventHandler AnsClearCrashInfo {
            // Sets m_AnsClearCrashInfoDelegate, a field that no other accessor sets.
            add {
                lock (this) {
                    // The connection point test is repeated in every add because any earlier
                    // remove may have released it.
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // The cookie is not interpreted here beyond being stored and later passed back
                    // to Unadvise.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsClearCrashInfoDelegate = value;
                    // Example: after Init, the first add here leaves the list holding one helper
                    // with the cookie from this Advise.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: count 4 and a match at index 2 means the helpers at indexes 0 and 1
                    // were checked and skipped first.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // Equals with a multicast value compares whole invocation lists, so a
                        // combined delegate matches only a helper that holds an equal combined
                        // delegate.
                        if (sinkHelper.m_AnsClearCrashInfoDelegate != null && sinkHelper.m_AnsClearCrashInfoDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                // The same IsComObject guard appears in Dispose, so both release
                                // paths treat a managed connection point alike.
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_OnCrashInfoDelegate. Each add gets its own cookie from Advise.
        /// </summary>
        public event __KBIOMAXdll_OnCrashInfoEventHandler OnCrashInfo {
            // An add that throws leaves the provider as it was before the +=, apart from a
            // connection point that Init may have looked up.
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // The cookie variable is filled by Advise. If Advise throws, control leaves
                    // before the helper gets a cookie or a handler.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnCrashInfoDelegate = value;
                    // Listing the helper keeps it reachable from the provider, and the remove loop
                    // needs that reference to read back its cookie.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: a lone OnCrashInfo helper gives count 1, and removing its handler
                    // releases the connection point even though no other event was ever
                    // subscribed.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // Two OnCrashInfo helpers with equal delegates look the same to this test,
                        // so the one earlier in the list is taken.
                        if (sinkHelper.m_OnCrashInfoDelegate != null && sinkHelper.m_OnCrashInfoDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                // Setting the field to null is what sends the next add through
                                // Init, since Init is called only when this field is null.
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsSendTramaDelegate. The match uses delegate equality, not
        /// reference identity.
        /// </summary>
        public event __KBIOMAXdll_AnsSendTramaEventHandler AnsSendTrama {
            // Each += on AnsSendTrama grows the shared list by one and leaves all earlier helpers,
            // for this or any other event, in place.
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // Advise is the first call after Init that can fail. The steps below only
                    // assign fields and append to the list.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsSendTramaDelegate = value;
                    // Example: two adds of the same handler on AnsSendTrama leave two helpers
                    // whose m_AnsSendTramaDelegate fields are equal but whose cookies differ.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: count 2 with the only AnsSendTrama helper at index 1. The loop
                    // checks index 0, skips it, removes index 1, and keeps the connection point
                    // because count is not 1.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // A delegate built from the same method on a different object is not
                        // equal, so it leaves this helper advised.
                        if (sinkHelper.m_AnsSendTramaDelegate != null && sinkHelper.m_AnsSendTramaDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // One -= removes at most one helper, even if several AnsSendTrama
                            // helpers hold equal delegates.
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_OnTrackDelegate. A first add after a full release looks up the
        /// connection point again through Init.
        /// </summary>
        public event __KBIOMAXdll_OnTrackEventHandler OnTrack {
            // The cookie stays on the helper. Nothing about the advise is returned to the code
            // using +=.
            add {
                // Subscriptions on different events serialize on this one lock, so an OnTrack add
                // waits for an OnKey remove that is in progress.
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // The connection point used here is the one Init found for the outgoing
                    // interface. Every event's helpers are advised on this same object.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnTrackDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: one OnTrack helper and one OnKey helper give count 2. Removing
                    // either handler keeps the connection point, and removing the other one
                    // afterwards releases it.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnTrackDelegate != null && sinkHelper.m_OnTrackDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            // Unadvise is called before the release check, so the connection point
                            // still exists for this call even when this was the last helper.
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_OnKeyDelegate. Its remove leaves helpers of other events
        /// untouched.
        /// </summary>
        public event __KBIOMAXdll_OnKeyEventHandler OnKey {
            // A new helper is created for each add, so handlers added to OnKey never share a sink
            // with each other.
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // If Advise succeeds, the helper and its cookie are recorded together below.
                    // No path stores one without the other.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnKeyDelegate = value;
                    // Example: after adds on AnsInputFP, OnKey and FrameError in that order, this
                    // helper sits at index 1.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: removing the OnKey handler with count 3 leaves two helpers and the
                    // connection point in place.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // Helpers for other events are skipped because their m_OnKeyDelegate is
                        // null.
                        if (sinkHelper.m_OnKeyDelegate != null && sinkHelper.m_OnKeyDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Stopping at the first match keeps later OnKey helpers with equal
                            // delegates advised.
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsAutonomousIdentifyDelegate. This is a separate field from the
        /// V2 event below, so the two subscriptions are independent.
        /// </summary>
        public event __KBIOMAXdll_AnsAutonomousIdentifyEventHandler AnsAutonomousIdentify {
            // This event and its V2 counterpart take different delegate types, and each handler is
            // stored on its own field.
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // Every helper is advised on its own, so the connection point holds as many
                    // sinks from this provider as there are listed helpers.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsAutonomousIdentifyDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: one handler on AnsAutonomousIdentify and one on
                    // AnsAutonomousIdentifyV2 give count 2. Removing either leaves the other
                    // advised.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // Only m_AnsAutonomousIdentifyDelegate is compared, so a handler
                        // subscribed to the V2 event is never found by this remove.
                        if (sinkHelper.m_AnsAutonomousIdentifyDelegate != null && sinkHelper.m_AnsAutonomousIdentifyDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsAutonomousIdentifyV2Delegate. It is independent of
        /// AnsAutonomousIdentify, even when the same object handles both.
        /// </summary>
        public event __KBIOMAXdll_AnsAutonomousIdentifyV2EventHandler AnsAutonomousIdentifyV2 {
            // Subscribing handlers on one object to both AnsAutonomousIdentify and this event
            // creates two helpers and two advises.
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    // With a new helper per add, the number of advises equals the number of
                    // successful += calls that have not yet been undone.
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsAutonomousIdentifyV2Delegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: with only two V2 helpers left, the first remove sees count 2 and
                    // keeps the connection point, and the second sees count 1 and releases it.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // Removing with a delegate that matches no V2 helper leaves both the count
                        // and the list unchanged.
                        if (sinkHelper.m_AnsAutonomousIdentifyV2Delegate != null && sinkHelper.m_AnsAutonomousIdentifyV2Delegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsLockDelegate. The C# lock statement in its accessors is the
        /// provider-wide lock, not anything tied to this event.
        /// </summary>
        public event __KBIOMAXdll_AnsLockEventHandler AnsLock {
            // value is stored on the helper as given, with no wrapping of the handler.
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsLockDelegate = value;
                    // Appended at the end, so the helpers before it keep their indexes.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: count 5 with the AnsLock helper at index 4 makes the loop test four
                    // other helpers before it reaches the match.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsLockDelegate != null && sinkHelper.m_AnsLockDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                // The release is made only when the provider holds a COM wrapper.
                                // The field is nulled either way.
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsOfflineModeDelegate. It shares the provider-wide helper list.
        /// </summary>
        public event __KBIOMAXdll_AnsOfflineModeEventHandler AnsOfflineMode {
            // An AnsOfflineMode subscription holds one slot in the shared list until it is
            // removed, and that delays the release for all other events.
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // A failure here propagates out of the +=. Because nothing was listed, a
                    // following -= with the same handler finds nothing to remove.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsOfflineModeDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: with no other helpers, two AnsOfflineMode adds give count 2 on the
                    // first remove and count 1 on the second, which releases.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsOfflineModeDelegate != null && sinkHelper.m_AnsOfflineModeDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                // ReleaseComObject runs while the lock is still held, so no add
                                // can read the field between the release and the null assignment.
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsGetTALog1Delegate. This is distinct from the AnsGetTALog2
        /// field, so each event needs its own add and remove.
        /// </summary>
        public event __KBIOMAXdll_AnsGetTALog1EventHandler AnsGetTALog1 {
            // One += here costs one Advise call on the connection point, plus an Init lookup if no
            // connection point is held.
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsGetTALog1Delegate = value;
                    // Example: with an AnsGetTALog2 helper already at index 0, the helper added
                    // here takes index 1.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: helpers for AnsGetTALog1, AnsGetTALog2 and AnsGetTALogCount give
                    // count 3. Removing the AnsGetTALog1 handler leaves two and keeps the
                    // connection point.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsGetTALog1Delegate != null && sinkHelper.m_AnsGetTALog1Delegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsGetTALog2Delegate. Its removal counts toward the shared total
        /// like any other event.
        /// </summary>
        public event __KBIOMAXdll_AnsGetTALog2EventHandler AnsGetTALog2 {
            // Runs for += on AnsGetTALog2 and sets only m_AnsGetTALog2Delegate on its helper.
            add {
                lock (this) {
                    // If the AnsGetTALog1 handler was the last one removed, this test is true and
                    // Init runs again before the advise.
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsGetTALog2Delegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: if only this event's helper remains after the others were removed,
                    // count is 1 and this remove also releases the connection point.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsGetTALog2Delegate != null && sinkHelper.m_AnsGetTALog2Delegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsGetTALogCountDelegate. A remove before any add returns at the
        /// null-list check.
        /// </summary>
        public event __KBIOMAXdll_AnsGetTALogCountEventHandler AnsGetTALogCount {
            // Each add creates and advises a helper, even if an equal handler is already listed
            // for this event.
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // Example: two successful adds here yield two cookies from two Advise calls,
                    // stored on two helpers.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsGetTALogCountDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // Removing a handler that is subscribed only to AnsGetTALog1 finds no
                        // helper here and returns with the list unchanged.
                        if (sinkHelper.m_AnsGetTALogCountDelegate != null && sinkHelper.m_AnsGetTALogCountDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsDelAllTALogDelegate. One helper and one cookie are created
        /// per add.
        /// </summary>
        public event __KBIOMAXdll_AnsDelAllTALogEventHandler AnsDelAllTALog {
            add {
                lock (this) {
                    // Init is skipped whenever a connection point is held, so adds on a provider
                    // with live subscriptions only advise.
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsDelAllTALogDelegate = value;
                    // Helpers are never reordered. Appending at the end and removing with RemoveAt
                    // keep the relative order of the ones that remain.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: count 1 with a non-matching value means the loop checks the single
                    // helper, finds no match, and keeps the connection point, since the release
                    // test runs only after a match.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsDelAllTALogDelegate != null && sinkHelper.m_AnsDelAllTALogDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_IdentificationRequestDelegate. It is independent of the V2 event
        /// below.
        /// </summary>
        public event __KBIOMAXdll_IdentificationRequestEventHandler IdentificationRequest {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // The advise is made on the one shared connection point, because this event
                    // has no connection point of its own.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_IdentificationRequestDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: one IdentificationRequest helper and one IdentificationRequestV2
                    // helper give count 2. Removing the first keeps the connection point for the
                    // second.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_IdentificationRequestDelegate != null && sinkHelper.m_IdentificationRequestDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            // If an earlier Dispose already unadvised and cleared everything, this
                            // line is not reached, because the list check above returned.
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_IdentificationRequestV2Delegate. It is independent of
        /// IdentificationRequest.
        /// </summary>
        public event __KBIOMAXdll_IdentificationRequestV2EventHandler IdentificationRequestV2 {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_IdentificationRequestV2Delegate = value;
                    // Set before the insertion, so a helper never appears in the list without its
                    // handler.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // A handler removed from IdentificationRequest is not removed here. It
                        // must be unsubscribed from each event separately.
                        if (sinkHelper.m_IdentificationRequestV2Delegate != null && sinkHelper.m_IdentificationRequestV2Delegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_FrameDelayDelegate. It shares one connection point with every
        /// other event here.
        /// </summary>
        public event __KBIOMAXdll_FrameDelayEventHandler FrameDelay {
            // The lock is released when the block exits, whether it ends normally or by an
            // exception from Init or Advise.
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_FrameDelayDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: count 2 with a FrameDelay helper for handler g at index 0 and one
                    // for h at index 1. Removing h checks index 0, skips it, and removes index 1.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_FrameDelayDelegate != null && sinkHelper.m_FrameDelayDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_FrameErrorDelegate. Removing its last handler releases the
        /// connection point only if it was the last helper overall.
        /// </summary>
        public event __KBIOMAXdll_FrameErrorEventHandler FrameError {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_FrameErrorDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: after the AnsInputFP and OnKey handlers are removed, a lone
                    // FrameError helper gives count 1 here, and its removal releases the
                    // connection point.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_FrameErrorDelegate != null && sinkHelper.m_FrameErrorDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_ErrOpCodeDelegate. A handler added twice needs two removes.
        /// </summary>
        public event __KBIOMAXdll_ErrOpCodeEventHandler ErrOpCode {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // If this Advise fails after Init ran in the same call, the connection point
                    // stays set and the list stays empty. The next add reuses both without another
                    // lookup.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_ErrOpCodeDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: ErrOpCode added twice with handler h and once with g gives count 3.
                    // Removing h drops only the first h helper and leaves count 2 for the next
                    // remove.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_ErrOpCodeDelegate != null && sinkHelper.m_ErrOpCodeDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_NodeTimeOutDelegate. If Advise fails, nothing is recorded.
        /// </summary>
        public event __KBIOMAXdll_NodeTimeOutEventHandler NodeTimeOut {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_NodeTimeOutDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: count 1 holding a NodeTimeOut helper whose handler equals value
                    // leads to RemoveAt(0), then Unadvise, then the release.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_NodeTimeOutDelegate != null && sinkHelper.m_NodeTimeOutDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_TCPCloseDelegate. It shares the provider-wide lock and helper
        /// list.
        /// </summary>
        public event __KBIOMAXdll_TCPCloseEventHandler TCPClose {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_TCPCloseDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: helpers for TCPClose and NodeTimeOut give count 2. Removing the
                    // TCPClose handler unadvises its sink only.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_TCPCloseDelegate != null && sinkHelper.m_TCPCloseDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsTestNodeLinkDelegate. Removing a handler that was never added
        /// changes nothing.
        /// </summary>
        public event __KBIOMAXdll_AnsTestNodeLinkEventHandler AnsTestNodeLink {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsTestNodeLinkDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: with count 2 and an AnsTestNodeLink helper at index 0, the match is
                    // found on the first iteration and the loop ends at once.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsTestNodeLinkDelegate != null && sinkHelper.m_AnsTestNodeLinkDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsHotResetDelegate. Each add advises its own sink.
        /// </summary>
        public event __KBIOMAXdll_AnsHotResetEventHandler AnsHotReset {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsHotResetDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: an AnsHotReset helper with no others gives count 1. Removing it
                    // releases the connection point, and adding it again calls Init.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsHotResetDelegate != null && sinkHelper.m_AnsHotResetDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsGetFirmwareVersionDelegate. This is distinct from the field
        /// behind AnsGetFirmwareVersion3.
        /// </summary>
        public event __KBIOMAXdll_AnsGetFirmwareVersionEventHandler AnsGetFirmwareVersion {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsGetFirmwareVersionDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: adding the same handler to AnsGetFirmwareVersion and
                    // AnsGetFirmwareVersion3 gives count 2. Removing it from this event leaves the
                    // AnsGetFirmwareVersion3 helper and the connection point in place.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsGetFirmwareVersionDelegate != null && sinkHelper.m_AnsGetFirmwareVersionDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsGetFirmwareVersion3Delegate. This is distinct from the field
        /// behind AnsGetFirmwareVersion.
        /// </summary>
        public event __KBIOMAXdll_AnsGetFirmwareVersion3EventHandler AnsGetFirmwareVersion3 {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsGetFirmwareVersion3Delegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: if the AnsGetFirmwareVersion helper was already removed, this
                    // remove sees count 1 and releases the connection point.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsGetFirmwareVersion3Delegate != null && sinkHelper.m_AnsGetFirmwareVersion3Delegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsGetCFGDelegate. This is separate from AnsGetCFG2 and from
        /// AnsGetConfig.
        /// </summary>
        public event __KBIOMAXdll_AnsGetCFGEventHandler AnsGetCFG {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsGetCFGDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: AnsGetCFG, AnsGetCFG2 and AnsGetConfig, each with one handler, give
                    // count 3. Removing the AnsGetCFG handler leaves two helpers advised.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsGetCFGDelegate != null && sinkHelper.m_AnsGetCFGDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsGetCFG2Delegate. This is separate from AnsGetCFG.
        /// </summary>
        public event __KBIOMAXdll_AnsGetCFG2EventHandler AnsGetCFG2 {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // This advise adds one more sink to the connection point that any AnsGetCFG
                    // helpers are already advised on.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsGetCFG2Delegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: count 2 with AnsGetCFG at index 0 and AnsGetCFG2 at index 1.
                    // Removing the AnsGetCFG2 handler checks both and keeps the connection point.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsGetCFG2Delegate != null && sinkHelper.m_AnsGetCFG2Delegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsSetCFGDelegate. This is separate from AnsSetCFG2 and from
        /// AnsSetConfig.
        /// </summary>
        public event __KBIOMAXdll_AnsSetCFGEventHandler AnsSetCFG {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    // Apart from the cookie, this is the only field the add sets. Helpers listed
                    // for AnsSetCFG2 or AnsSetConfig hold their handlers in other fields.
                    sinkHelper.m_AnsSetCFGDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: a lone AnsSetCFG helper gives count 1. Its remove releases the
                    // connection point even if handlers were added and removed earlier on other
                    // events.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsSetCFGDelegate != null && sinkHelper.m_AnsSetCFGDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsSetCFG2Delegate. This is separate from AnsSetCFG.
        /// </summary>
        public event __KBIOMAXdll_AnsSetCFG2EventHandler AnsSetCFG2 {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // Runs right after Init on a fresh provider, or directly when a connection
                    // point is already held. The cookie it returns belongs to this helper alone.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsSetCFG2Delegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: AnsSetCFG2 subscribed three times gives count 3 on the first
                    // remove, 2 on the second and 1 on the third, which releases.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsSetCFG2Delegate != null && sinkHelper.m_AnsSetCFG2Delegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsFactoryCFGDelegate. This is separate from AnsFactoryConfig.
        /// </summary>
        public event __KBIOMAXdll_AnsFactoryCFGEventHandler AnsFactoryCFG {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsFactoryCFGDelegate = value;
                    // Example: after this add, a -= on AnsFactoryConfig with the same handler
                    // finds no match, because this helper's m_AnsFactoryConfigDelegate is null.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // Equality checks the method and target of the stored delegate against
                        // value. The helper's cookie plays no part in matching.
                        if (sinkHelper.m_AnsFactoryCFGDelegate != null && sinkHelper.m_AnsFactoryCFGDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsGetConfigDelegate. This is separate from AnsGetCFG and from
        /// AnsGetConfigNet.
        /// </summary>
        public event __KBIOMAXdll_AnsGetConfigEventHandler AnsGetConfig {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsGetConfigDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: one AnsGetConfig helper plus one AnsGetConfigNet helper give count
                    // 2. Removing the AnsGetConfig handler unadvises only its sink.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsGetConfigDelegate != null && sinkHelper.m_AnsGetConfigDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsSetConfigDelegate. This is separate from AnsSetCFG and from
        /// AnsSetConfigNet.
        /// </summary>
        public event __KBIOMAXdll_AnsSetConfigEventHandler AnsSetConfig {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsSetConfigDelegate = value;
                    // Appended only after Advise returns, so a failed add on AnsSetConfig leaves
                    // no helper that a later remove could match.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: count 1 with a matching AnsSetConfig helper releases the connection
                    // point. A later += on any event triggers a new lookup.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsSetConfigDelegate != null && sinkHelper.m_AnsSetConfigDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsGetConfigNetDelegate. It shares the provider-wide helper
        /// list.
        /// </summary>
        public event __KBIOMAXdll_AnsGetConfigNetEventHandler AnsGetConfigNet {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // Example: if this is the first add on a new provider, Init ran just above and
                    // this Advise is the first one made on the connection point.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsGetConfigNetDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsGetConfigNetDelegate != null && sinkHelper.m_AnsGetConfigNetDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsSetConfigNetDelegate. One remove drops only the first match.
        /// </summary>
        public event __KBIOMAXdll_AnsSetConfigNetEventHandler AnsSetConfigNet {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsSetConfigNetDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: handler h added twice to AnsSetConfigNet and once to
                    // AnsGetConfigNet gives count 3. One remove of h on this event leaves count 2.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsSetConfigNetDelegate != null && sinkHelper.m_AnsSetConfigNetDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsFactoryConfigDelegate. This is separate from AnsFactoryCFG.
        /// </summary>
        public event __KBIOMAXdll_AnsFactoryConfigEventHandler AnsFactoryConfig {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsFactoryConfigDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: AnsFactoryCFG and AnsFactoryConfig, each with handler h, give count
                    // 2. Removing h here leaves the AnsFactoryCFG helper advised.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsFactoryConfigDelegate != null && sinkHelper.m_AnsFactoryConfigDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsActivateDigitalOutputDelegate. It is independent of the
        /// switch and status output events.
        /// </summary>
        public event __KBIOMAXdll_AnsActivateDigitalOutputEventHandler AnsActivateDigitalOutput {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    // Advise ties a sink to the shared connection point, which is not specific to
                    // this event.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsActivateDigitalOutputDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: helpers for AnsActivateDigitalOutput, AnsSwitchDigitalOutput and
                    // OnStatusDigitalOutput give count 3. Removing any one of them keeps the
                    // connection point.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsActivateDigitalOutputDelegate != null && sinkHelper.m_AnsActivateDigitalOutputDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsSwitchDigitalOutputDelegate. It is independent of
        /// AnsActivateDigitalOutput.
        /// </summary>
        public event __KBIOMAXdll_AnsSwitchDigitalOutputEventHandler AnsSwitchDigitalOutput {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsSwitchDigitalOutputDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // A handler subscribed only to AnsActivateDigitalOutput is not matched,
                        // because its helper leaves m_AnsSwitchDigitalOutputDelegate null.
                        if (sinkHelper.m_AnsSwitchDigitalOutputDelegate != null && sinkHelper.m_AnsSwitchDigitalOutputDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_OnStatusDigitalOutputDelegate. It shares one connection point
        /// with every other event here.
        /// </summary>
        public event __KBIOMAXdll_OnStatusDigitalOutputEventHandler OnStatusDigitalOutput {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnStatusDigitalOutputDelegate = value;
                    // Example: if the list already holds two helpers, this one goes to index 2.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: when this event holds the last remaining helper, count is 1 and its
                    // remove clears both shared fields.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnStatusDigitalOutputDelegate != null && sinkHelper.m_OnStatusDigitalOutputDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsActivateRelayDelegate. It is independent of the switch and
        /// status relay events.
        /// </summary>
        public event __KBIOMAXdll_AnsActivateRelayEventHandler AnsActivateRelay {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsActivateRelayDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: helpers for AnsActivateRelay, AnsSwitchRelay and OnStatusRelay give
                    // count 3. The third of their removes sees count 1 and releases.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsActivateRelayDelegate != null && sinkHelper.m_AnsActivateRelayDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsSwitchRelayDelegate. It is independent of AnsActivateRelay.
        /// </summary>
        public event __KBIOMAXdll_AnsSwitchRelayEventHandler AnsSwitchRelay {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsSwitchRelayDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        // Only helpers whose m_AnsSwitchRelayDelegate was set by this event's add
                        // can match. Helpers for the other relay events are skipped.
                        if (sinkHelper.m_AnsSwitchRelayDelegate != null && sinkHelper.m_AnsSwitchRelayDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_OnStatusRelayDelegate. Its removal counts toward the shared
        /// total.
        /// </summary>
        public event __KBIOMAXdll_OnStatusRelayEventHandler OnStatusRelay {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnStatusRelayDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnStatusRelayDelegate != null && sinkHelper.m_OnStatusRelayDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            // Count is 1 only when the OnStatusRelay helper is the last one in the
                            // list. With any other helper remaining, count is at least 2 here and
                            // the connection point stays.
                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsClearDisplayDelegate. A remove before any add returns at the
        /// null-list check.
        /// </summary>
        public event __KBIOMAXdll_AnsClearDisplayEventHandler AnsClearDisplay {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsClearDisplayDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: count 3 with the AnsClearDisplay helper at index 2. The match is
                    // the last item, so RemoveAt shifts nothing.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsClearDisplayDelegate != null && sinkHelper.m_AnsClearDisplayDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsWriteDisplayDelegate. This is distinct from the field behind
        /// AnsWriteDisplay2.
        /// </summary>
        public event __KBIOMAXdll_AnsWriteDisplayEventHandler AnsWriteDisplay {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsWriteDisplayDelegate = value;
                    // Example: AnsWriteDisplay and AnsWriteDisplay2 given the same handler each
                    // add their own helper, which makes two list entries.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsWriteDisplayDelegate != null && sinkHelper.m_AnsWriteDisplayDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsWriteDisplay2Delegate. This is distinct from the field behind
        /// AnsWriteDisplay.
        /// </summary>
        public event __KBIOMAXdll_AnsWriteDisplay2EventHandler AnsWriteDisplay2 {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsWriteDisplay2Delegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: after the AnsWriteDisplay helper is removed, a lone
                    // AnsWriteDisplay2 helper gives count 1 here, and its removal releases the
                    // connection point.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsWriteDisplay2Delegate != null && sinkHelper.m_AnsWriteDisplay2Delegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsActivateBacklightDelegate. It is independent of
        /// AnsSwitchBacklight.
        /// </summary>
        public event __KBIOMAXdll_AnsActivateBacklightEventHandler AnsActivateBacklight {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsActivateBacklightDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: AnsActivateBacklight and AnsSwitchBacklight helpers give count 2.
                    // Removing the AnsActivateBacklight handler keeps the other one advised.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsActivateBacklightDelegate != null && sinkHelper.m_AnsActivateBacklightDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsSwitchBacklightDelegate. It is independent of
        /// AnsActivateBacklight.
        /// </summary>
        public event __KBIOMAXdll_AnsSwitchBacklightEventHandler AnsSwitchBacklight {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsSwitchBacklightDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: if only the AnsSwitchBacklight helper remains, count is 1 and the
                    // release runs after its Unadvise.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsSwitchBacklightDelegate != null && sinkHelper.m_AnsSwitchBacklightDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_OnDigitalInputDelegate. Each add advises its own sink.
        /// </summary>
        public event __KBIOMAXdll_OnDigitalInputEventHandler OnDigitalInput {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnDigitalInputDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: OnDigitalInput subscribed twice with h gives count 2. The first
                    // remove drops index 0, and the second, seeing count 1, releases the
                    // connection point.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnDigitalInputDelegate != null && sinkHelper.m_OnDigitalInputDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsGetStatusReaderDelegate. It shares the provider-wide lock.
        /// </summary>
        public event __KBIOMAXdll_AnsGetStatusReaderEventHandler AnsGetStatusReader {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsGetStatusReaderDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: a non-matching value with count 2 scans both helpers, finds
                    // nothing, and leaves the list and the connection point as they were.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsGetStatusReaderDelegate != null && sinkHelper.m_AnsGetStatusReaderDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsOpticBarrierDelegate. This is separate from the enable and
        /// disable events below.
        /// </summary>
        public event __KBIOMAXdll_AnsOpticBarrierEventHandler AnsOpticBarrier {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsOpticBarrierDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: AnsOpticBarrier, AnsEnableOptBar and AnsDisableOptBar helpers give
                    // count 3. Removing the AnsOpticBarrier handler leaves the other two advised.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsOpticBarrierDelegate != null && sinkHelper.m_AnsOpticBarrierDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsEnableOptBarDelegate. This is separate from AnsDisableOptBar.
        /// </summary>
        public event __KBIOMAXdll_AnsEnableOptBarEventHandler AnsEnableOptBar {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsEnableOptBarDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: count 2 with AnsEnableOptBar at index 1. The loop skips index 0,
                    // removes index 1, and keeps the connection point.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsEnableOptBarDelegate != null && sinkHelper.m_AnsEnableOptBarDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsDisableOptBarDelegate. This is separate from AnsEnableOptBar.
        /// </summary>
        public event __KBIOMAXdll_AnsDisableOptBarEventHandler AnsDisableOptBar {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsDisableOptBarDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: if the AnsDisableOptBar helper is the only one left, count is 1 and
                    // its remove releases the connection point.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsDisableOptBarDelegate != null && sinkHelper.m_AnsDisableOptBarDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same scheme, keyed on m_AnsOutputFPDelegate. It is independent of AnsInputFP, even for
        /// the same handler.
        /// </summary>
        public event __KBIOMAXdll_AnsOutputFPEventHandler AnsOutputFP {
            add {
                lock (this) {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __KBIOMAXdll_SinkHelper sinkHelper = new __KBIOMAXdll_SinkHelper();
                    int cookie = 0;

                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_AnsOutputFPDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }

                    // Example: AnsInputFP and AnsOutputFP, each with handler h, give count 2.
                    // Removing h from AnsOutputFP unadvises only the AnsOutputFP sink.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++) {
                        __KBIOMAXdll_SinkHelper sinkHelper = (__KBIOMAXdll_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_AnsOutputFPDelegate != null && sinkHelper.m_AnsOutputFPDelegate.Equals(value)) {
                            m_aEventSinkHelpers.RemoveAt(i);

                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                            if (count == 1) {
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Only stores the container. No connection point is looked up until the first handler is
        /// added, so an object that is not a usable container fails here at the cast, while lookup
        /// errors show up later at the first add.
        /// </summary>
        public __KBIOMAXdll_EventProvider(object container) {
            // The cast throws InvalidCastException if the object does not implement
            // IConnectionPointContainer.
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
        }

        #region IDisposable Members

        /// <summary>
        /// Unadvises every sink still in the list and releases the connection point, as removing
        /// the last handler does. A later add looks the connection point up again through Init.
        /// </summary>
        public void Dispose() {
            // Takes the same lock as the accessors, so Dispose cannot run between the Advise and
            // the list insertion of a concurrent add.
            lock (this) {
                // A null connection point means nothing is advised. Dispose before any add, after
                // the last remove, or a second Dispose then does nothing here.
                if (m_ConnectionPoint != null) {
                    // Unadvises in list order, which is add order. Example: helpers for AnsInputFP
                    // and OnKey are unadvised with their two cookies, and then the connection
                    // point is released once. If the first Advise after Init threw, the list is
                    // empty and only the release runs.
                    foreach (__KBIOMAXdll_SinkHelper sinkHelper in m_aEventSinkHelpers) {
                        // If an Unadvise throws, the loop stops there and the lock is released.
                        // The connection point and the list keep their values, including the
                        // helpers not yet unadvised.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // Released only after all cookies have been used, because each Unadvise above
                    // needs the connection point.
                    if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint)) System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                    m_ConnectionPoint = null;
                    // The helpers themselves are not changed. Dropping the list removes this
                    // provider's references to them.
                    m_aEventSinkHelpers = null;
                }
            }
            // Called outside the lock and on every Dispose, including when nothing was advised.
            System.GC.SuppressFinalize(this);
        }

        #endregion
    }
}
#pragma warning restore 108
