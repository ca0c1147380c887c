/*
 * Connects the COM connection-point events of two source interfaces, __ActiveRed and
 * __clsActiveRed, to .NET delegates, with one provider class for each interface. Each provider
 * treats the object passed to its constructor as an IConnectionPointContainer and looks up the
 * matching connection point only when the first handler is added. Every add_ call creates a new
 * sink, advises it to the connection point, and stores it with its cookie and delegate in one list
 * shared by all of that provider's events. Every remove_ call finds one sink holding an equal
 * delegate, unadvises it by its cookie, and releases the connection point once the list becomes
 * empty. All add and remove calls on one provider take turns under a lock on the provider itself.
 */
using System;


#pragma warning disable 1591

namespace VeldaNor
{

    internal sealed partial class __ActiveRed_EventProvider : VeldaNor.__ActiveRed_Event, IDisposable
    {
        /// <summary>
        /// Set only by the constructor and read only by Init, so the connection point can be looked
        /// up again each time the provider has returned to its empty state.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink per successful add call, across all events of this provider, in the order
        /// they were added. It is null before the first add and again after the last sink is
        /// removed, and the remove methods test for that null to skip all work.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Init sets this together with the sink list, and the last removal clears both. The add
        /// methods test this field alone to decide whether Init must run.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Callers already hold the provider lock. If FindConnectionPoint throws, neither field is
        /// assigned, so the next add tries the whole lookup again.
        /// </summary>
        private void Init()
        {
            // Get the ConnectionPoint
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pConnectionPoint = null;
            // Type.GUID supplies the interface identifier that the container matches against the
            // connection points it offers.
            System.Guid iid = typeof(VeldaNor.__ActiveRed).GUID;
            m_ConnectionPointContainer.FindConnectionPoint( ref iid, out pConnectionPoint);
            m_ConnectionPoint = pConnectionPoint;
            // Create the ArrayList
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Each call advises a separate sink, even when the same delegate is already subscribed.
        /// Adding one handler twice therefore gives two sinks and two cookies, and it takes two
        /// removes to drop both.
        /// </summary>
        public void add_DeviceAvailableChanged( __ActiveRed_DeviceAvailableChangedEventHandler eventHandler )
        {
            // The lock is taken before the try, so the Exit in finally runs only after the lock
            // was really acquired. It serializes every add and remove on this provider, because
            // they all share the list and the connection point.
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                // Create a new Sink
                __ActiveRed_SinkHelper EventSink = new __ActiveRed_SinkHelper();
                int cookie = 0;
                // Advise gives the sink to the COM source and returns the cookie that Unadvise
                // needs later. If Advise throws, the sink is never stored, so no entry is left
                // without a cookie. The connection point obtained by Init stays held in that case.
                m_ConnectionPoint.Advise(  EventSink, out cookie );
                // The cookie and delegate are recorded only after Advise succeeds, and the sink is
                // listed last, so the list holds only sinks that were advised.
                EventSink.m_dwCookie = cookie;
                EventSink.m_DeviceAvailableChangedDelegate = eventHandler;
                m_aEventSinkHelpers.Add(EventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes at most one sink: the first one, from the front, whose DeviceAvailableChanged
        /// delegate equals the handler. Delegate.Equals compares target and method, so a separately
        /// created delegate for the same method on the same object still matches. A handler that
        /// was never added, or a call made while the list is null, changes nothing.
        /// </summary>
        public void remove_DeviceAvailableChanged( __ActiveRed_DeviceAvailableChangedEventHandler eventHandler )
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    // Look for the combination of connection point and event handler
                    int count = m_aEventSinkHelpers.Count;
                    // count is read before any removal. The loop can rely on it because it breaks
                    // right after the single RemoveAt, so indexes never shift while it is still
                    // iterating.
                    for (int i = 0; i < count; i++)
                    {
                        __ActiveRed_SinkHelper EventSink = (__ActiveRed_SinkHelper) m_aEventSinkHelpers[i];
                        // The null check passes over sinks created by the other add methods of
                        // this provider, whose DeviceAvailableChanged field was never assigned
                        // here.
                        if (EventSink.m_DeviceAvailableChangedDelegate != null && EventSink.m_DeviceAvailableChangedDelegate.Equals(eventHandler))
                        {
                            // Remove this one from the list
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Unadvise
                            m_ConnectionPoint.Unadvise( EventSink.m_dwCookie );
                            // count is the size before RemoveAt, so a value of 1 means the list is
                            // now empty for every event. For example, with one Sending and one
                            // Received handler, the first removal sees count 2 and keeps the
                            // connection point; the second removal sees count 1 and releases it.
                            if (count == 1)
                            {
                                // There are no more event handlers so remove the ConnectionPoint reference
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                // Clearing both fields returns the provider to its starting state,
                                // so the next add runs Init and obtains the connection point
                                // again.
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Follows the same sequence as add_DeviceAvailableChanged, but the delegate goes into the
        /// sink's Sending field, which is the only field remove_Sending compares.
        /// </summary>
        public void add_Sending( __ActiveRed_SendingEventHandler eventHandler )
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                // Create a new Sink
                __ActiveRed_SinkHelper EventSink = new __ActiveRed_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(  EventSink, out cookie );
                EventSink.m_dwCookie = cookie;
                EventSink.m_SendingDelegate = eventHandler;
                m_aEventSinkHelpers.Add(EventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unadvises and drops the first sink whose Sending delegate equals the handler, then
        /// stops; any duplicate subscriptions stay until further calls remove them.
        /// </summary>
        public void remove_Sending( __ActiveRed_SendingEventHandler eventHandler )
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    // Look for the combination of connection point and event handler
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __ActiveRed_SinkHelper EventSink = (__ActiveRed_SinkHelper) m_aEventSinkHelpers[i];
                        // Matching only on the Sending field means this method never removes a
                        // sink that another event's add method created.
                        if (EventSink.m_SendingDelegate != null && EventSink.m_SendingDelegate.Equals(eventHandler))
                        {
                            // Remove this one from the list
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Unadvise
                            m_ConnectionPoint.Unadvise( EventSink.m_dwCookie );
                            // Release happens only when no sink of any event type is left, not
                            // when the last Sending handler goes.
                            if (count == 1)
                            {
                                // There are no more event handlers so remove the ConnectionPoint reference
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Like the other add methods, this takes the lock, initializes lazily, advises a fresh
        /// sink and stores its cookie; only the Receiving field of the sink is filled.
        /// </summary>
        public void add_Receiving( __ActiveRed_ReceivingEventHandler eventHandler )
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                // Create a new Sink
                __ActiveRed_SinkHelper EventSink = new __ActiveRed_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(  EventSink, out cookie );
                EventSink.m_dwCookie = cookie;
                EventSink.m_ReceivingDelegate = eventHandler;
                m_aEventSinkHelpers.Add(EventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Scans the shared list for a sink with an equal Receiving delegate, unadvises that one
        /// sink by its stored cookie, and leaves every other sink untouched.
        /// </summary>
        public void remove_Receiving( __ActiveRed_ReceivingEventHandler eventHandler )
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    // Look for the combination of connection point and event handler
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __ActiveRed_SinkHelper EventSink = (__ActiveRed_SinkHelper) m_aEventSinkHelpers[i];
                        if (EventSink.m_ReceivingDelegate != null && EventSink.m_ReceivingDelegate.Equals(eventHandler))
                        {
                            // Remove this one from the list
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Unadvise
                            m_ConnectionPoint.Unadvise( EventSink.m_dwCookie );
                            // The size before removal decides: 1 means this was the final sink, so
                            // the connection point and list are both discarded.
                            if (count == 1)
                            {
                                // There are no more event handlers so remove the ConnectionPoint reference
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adding requires no prior setup, because a null connection point triggers Init under the
        /// same lock.
        /// </summary>
        public void add_Received( __ActiveRed_ReceivedEventHandler eventHandler )
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                // Create a new Sink
                __ActiveRed_SinkHelper EventSink = new __ActiveRed_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(  EventSink, out cookie );
                EventSink.m_dwCookie = cookie;
                EventSink.m_ReceivedDelegate = eventHandler;
                m_aEventSinkHelpers.Add(EventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Calling this after every handler is gone is harmless, because the null list check skips
        /// the loop entirely.
        /// </summary>
        public void remove_Received( __ActiveRed_ReceivedEventHandler eventHandler )
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    // Look for the combination of connection point and event handler
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __ActiveRed_SinkHelper EventSink = (__ActiveRed_SinkHelper) m_aEventSinkHelpers[i];
                        // Equality is checked only on sinks whose Received field was set by
                        // add_Received.
                        if (EventSink.m_ReceivedDelegate != null && EventSink.m_ReceivedDelegate.Equals(eventHandler))
                        {
                            // Remove this one from the list
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Unadvise
                            m_ConnectionPoint.Unadvise( EventSink.m_dwCookie );
                            if (count == 1)
                            {
                                // There are no more event handlers so remove the ConnectionPoint reference
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Only stores the source object. The cast throws InvalidCastException if the object does
        /// not expose IConnectionPointContainer, and no connection point is requested until the
        /// first add.
        /// </summary>
        public __ActiveRed_EventProvider(object pConnectionPointContainer)
        {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) pConnectionPointContainer;
        }
        
        /// <summary>
        /// Finalize is protected on object, so it is reached through reflection. Invoking that
        /// MethodInfo on this instance dispatches to the most derived override. SuppressFinalize
        /// then stops the garbage collector from running it a second time.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }



    internal sealed partial class __clsActiveRed_EventProvider : VeldaNor.__clsActiveRed_Event, IDisposable
    {
        /// <summary>
        /// The container this provider was built on, consulted only when Init needs a connection
        /// point.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// The single list of sinks for all five events of this provider, null whenever no handler
        /// is subscribed.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// The connection point for the __clsActiveRed source, or null before the first add and
        /// after the last removal.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Same lazy setup as the other provider, but the lookup uses the GUID of the
        /// __clsActiveRed type, so these sinks attach to a different connection point of the same
        /// kind of container.
        /// </summary>
        private void Init()
        {
            // Get the ConnectionPoint
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pConnectionPoint = null;
            System.Guid iid = typeof(VeldaNor.__clsActiveRed).GUID;
            m_ConnectionPointContainer.FindConnectionPoint( ref iid, out pConnectionPoint);
            m_ConnectionPoint = pConnectionPoint;
            // Create the ArrayList
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Subscribes by creating and advising one new sink per call, storing its cookie, and
        /// filling only its PropertyChanged field, all while the provider lock is held.
        /// </summary>
        public void add_PropertyChanged( __clsActiveRed_PropertyChangedEventHandler eventHandler )
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                // Create a new Sink
                __clsActiveRed_SinkHelper EventSink = new __clsActiveRed_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(  EventSink, out cookie );
                EventSink.m_dwCookie = cookie;
                EventSink.m_PropertyChangedDelegate = eventHandler;
                m_aEventSinkHelpers.Add(EventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Undoes one earlier add_PropertyChanged: the first sink with an equal PropertyChanged
        /// delegate is removed from the list and unadvised by its cookie.
        /// </summary>
        public void remove_PropertyChanged( __clsActiveRed_PropertyChangedEventHandler eventHandler )
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    // Look for the combination of connection point and event handler
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __clsActiveRed_SinkHelper EventSink = (__clsActiveRed_SinkHelper) m_aEventSinkHelpers[i];
                        // Sinks for other events have no PropertyChanged delegate from their add
                        // method and are passed over.
                        if (EventSink.m_PropertyChangedDelegate != null && EventSink.m_PropertyChangedDelegate.Equals(eventHandler))
                        {
                            // Remove this one from the list
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Unadvise
                            m_ConnectionPoint.Unadvise( EventSink.m_dwCookie );
                            // Because count was taken before RemoveAt, 1 here means the list is
                            // now empty and the connection point can be released.
                            if (count == 1)
                            {
                                // There are no more event handlers so remove the ConnectionPoint reference
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Shares its name with the event on the other provider, but it advises the connection
        /// point found for __clsActiveRed and stores the handler in this provider's own sink type.
        /// </summary>
        public void add_DeviceAvailableChanged( __clsActiveRed_DeviceAvailableChangedEventHandler eventHandler )
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                // Create a new Sink
                __clsActiveRed_SinkHelper EventSink = new __clsActiveRed_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(  EventSink, out cookie );
                EventSink.m_dwCookie = cookie;
                EventSink.m_DeviceAvailableChangedDelegate = eventHandler;
                m_aEventSinkHelpers.Add(EventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// A call with a handler that matches no sink walks the whole list and returns without
        /// touching the connection point.
        /// </summary>
        public void remove_DeviceAvailableChanged( __clsActiveRed_DeviceAvailableChangedEventHandler eventHandler )
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    // Look for the combination of connection point and event handler
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __clsActiveRed_SinkHelper EventSink = (__clsActiveRed_SinkHelper) m_aEventSinkHelpers[i];
                        // Delegate equality, not reference identity, picks the sink, so any equal
                        // delegate can undo the subscription.
                        if (EventSink.m_DeviceAvailableChangedDelegate != null && EventSink.m_DeviceAvailableChangedDelegate.Equals(eventHandler))
                        {
                            // Remove this one from the list
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Unadvise
                            m_ConnectionPoint.Unadvise( EventSink.m_dwCookie );
                            if (count == 1)
                            {
                                // There are no more event handlers so remove the ConnectionPoint reference
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Each call costs one Advise round trip to the COM source and one new list entry, even for
        /// a delegate that is already subscribed.
        /// </summary>
        public void add_Sending( __clsActiveRed_SendingEventHandler eventHandler )
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                // Create a new Sink
                __clsActiveRed_SinkHelper EventSink = new __clsActiveRed_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(  EventSink, out cookie );
                EventSink.m_dwCookie = cookie;
                EventSink.m_SendingDelegate = eventHandler;
                m_aEventSinkHelpers.Add(EventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Stops at the first match, so with N equal Sending subscriptions, N calls are needed to
        /// remove them all.
        /// </summary>
        public void remove_Sending( __clsActiveRed_SendingEventHandler eventHandler )
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    // Look for the combination of connection point and event handler
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __clsActiveRed_SinkHelper EventSink = (__clsActiveRed_SinkHelper) m_aEventSinkHelpers[i];
                        if (EventSink.m_SendingDelegate != null && EventSink.m_SendingDelegate.Equals(eventHandler))
                        {
                            // Remove this one from the list
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Unadvise
                            m_ConnectionPoint.Unadvise( EventSink.m_dwCookie );
                            // Releasing the connection point is tied to the whole list emptying,
                            // so a PropertyChanged handler left in place keeps the connection
                            // point alive.
                            if (count == 1)
                            {
                                // There are no more event handlers so remove the ConnectionPoint reference
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// When this is the first subscription of any kind, Init runs here before Advise, under the
        /// same lock.
        /// </summary>
        public void add_Receiving( __clsActiveRed_ReceivingEventHandler eventHandler )
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                // Create a new Sink
                __clsActiveRed_SinkHelper EventSink = new __clsActiveRed_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(  EventSink, out cookie );
                EventSink.m_dwCookie = cookie;
                EventSink.m_ReceivingDelegate = eventHandler;
                m_aEventSinkHelpers.Add(EventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Works only while the list exists; after the last removal has cleared it, this returns at
        /// once.
        /// </summary>
        public void remove_Receiving( __clsActiveRed_ReceivingEventHandler eventHandler )
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    // Look for the combination of connection point and event handler
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __clsActiveRed_SinkHelper EventSink = (__clsActiveRed_SinkHelper) m_aEventSinkHelpers[i];
                        if (EventSink.m_ReceivingDelegate != null && EventSink.m_ReceivingDelegate.Equals(eventHandler))
                        {
                            // Remove this one from the list
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Unadvise
                            m_ConnectionPoint.Unadvise( EventSink.m_dwCookie );
                            // The last sink leaving triggers ReleaseComObject on the connection
                            // point and resets both fields, so a later add starts with a new
                            // lookup.
                            if (count == 1)
                            {
                                // There are no more event handlers so remove the ConnectionPoint reference
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The sink keeps the cookie from Advise so that remove_Received can later unadvise exactly
        /// this subscription.
        /// </summary>
        public void add_Received( __clsActiveRed_ReceivedEventHandler eventHandler )
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                // Create a new Sink
                __clsActiveRed_SinkHelper EventSink = new __clsActiveRed_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(  EventSink, out cookie );
                EventSink.m_dwCookie = cookie;
                EventSink.m_ReceivedDelegate = eventHandler;
                m_aEventSinkHelpers.Add(EventSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Finds one sink whose Received delegate equals the handler, unadvises it and takes it out
        /// of the list.
        /// </summary>
        public void remove_Received( __clsActiveRed_ReceivedEventHandler eventHandler )
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    // Look for the combination of connection point and event handler
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __clsActiveRed_SinkHelper EventSink = (__clsActiveRed_SinkHelper) m_aEventSinkHelpers[i];
                        // A sink holding a Received delegate is the only kind this method can
                        // match.
                        if (EventSink.m_ReceivedDelegate != null && EventSink.m_ReceivedDelegate.Equals(eventHandler))
                        {
                            // Remove this one from the list
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Unadvise
                            m_ConnectionPoint.Unadvise( EventSink.m_dwCookie );
                            // A count of 1 before removal means no sink of any event remains after
                            // it.
                            if (count == 1)
                            {
                                // There are no more event handlers so remove the ConnectionPoint reference
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Stores the container without querying it further, so a provider with no handlers never
        /// requests a connection point.
        /// </summary>
        public __clsActiveRed_EventProvider(object pConnectionPointContainer)
        {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) pConnectionPointContainer;
        }
        
        /// <summary>
        /// Runs the instance's Finalize method through reflection, because Finalize is not public,
        /// then calls SuppressFinalize so the collector does not run it again.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
}
#pragma warning restore 1591
