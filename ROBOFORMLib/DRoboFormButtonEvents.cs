/*
 * Lets managed code subscribe to a COM object's OnStatusChange event through the connection-point
 * mechanism. On the first subscription, the event provider looks up the object's connection point.
 * For each added handler it then creates a sink, registers the sink with Advise, and keeps the
 * sink and its cookie in a list. When the object fires the event, the sink invokes its stored
 * delegate. Removing a handler unregisters the first sink that holds an equal delegate, and
 * releases the connection point once no sinks remain. Every add and remove runs under a lock on
 * the provider.
 */
namespace ROBOFORMLib
{
    /// <summary>
    /// The interface is dispatch-only, so the COM object reaches a sink through IDispatch::Invoke
    /// with DispId 1 rather than through a vtable slot. The DispId, not the method order, must
    /// match what the object fires.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("9743AB22-7E02-4159-96DD-AF3267E96496")]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(global::System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | global::System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface DRoboFormButtonEvents
    {
        #region Methods
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void OnStatusChange();
        
        #endregion
    }
    
    #region Helper Types
    
    #region Delegates
    
    /// <summary>
    /// The handler takes no arguments, so a subscriber learns only that the event fired.
    /// ComVisible(false) keeps the delegate type hidden from COM.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public delegate void DRoboFormButtonEvents_OnStatusChangeEventHandler();
    
    #endregion
    
    /// <summary>
    /// One sink exists per subscribed handler. It is the object passed to Advise, so the COM object
    /// holds a reference to it until Unadvise is called with its cookie.
    /// </summary>
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class DRoboFormButtonEvents_SinkHelper : global::ROBOFORMLib.DRoboFormButtonEvents
    {
        #region Event delegates
        
        /// <summary>
        /// Stays null from construction until the provider assigns it, which happens right after
        /// Advise returns.
        /// </summary>
        public global::ROBOFORMLib.DRoboFormButtonEvents_OnStatusChangeEventHandler m_OnStatusChangeDelegate;
        
        #endregion
        
        #region Sink Helpers
        
        /// <summary>
        /// Cookie returned by Advise for this sink. remove_OnStatusChange passes it to Unadvise, so
        /// it must not change while the sink is registered.
        /// </summary>
        public int m_dwCookie;
        
        #endregion
        
        #region Constructor
        
        /// <summary>
        /// The constructor is internal, so only code in this assembly, such as the event provider,
        /// can create sinks.
        /// </summary>
        internal DRoboFormButtonEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnStatusChangeDelegate = null;
        }
        
        #endregion
        
        #region DRoboFormButtonEvents Members
        
        public void OnStatusChange()
        {
            // The null check matters because Advise runs before the delegate is assigned. An event
            // fired in that gap finds no handler and is ignored instead of throwing.
            if (m_OnStatusChangeDelegate != null)
            {
                // An exception thrown by the handler propagates out of this method to the COM
                // caller that fired the event.
                m_OnStatusChangeDelegate();
                return;
            }
        }
        
        #endregion
    }
    
    internal sealed partial class DRoboFormButtonEvents_EventProvider : global::ROBOFORMLib.DRoboFormButtonEvents_Event, global::System.IDisposable
    {
        #region Member variables
        
        /// <summary>
        /// Source of the connection point. The field is set once in the constructor and is never
        /// replaced.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds the sinks in subscription order, one per added handler. The list is null before
        /// the first add and again after the last handler is removed.
        /// </summary>
        private global::System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Set by Init. A null value also serves as the not-initialized flag that
        /// add_OnStatusChange checks.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        #endregion
        
        #region Constructor
        
        /// <summary>
        /// The cast runs a COM QueryInterface on COM objects, so a container without
        /// IConnectionPointContainer fails here with InvalidCastException.
        /// </summary>
        public DRoboFormButtonEvents_EventProvider(object container)
        {
            m_ConnectionPointContainer = (global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
        }
        
        #endregion
        
        #region Event Delegate Add / Remove
        
        /// <summary>
        /// Holding the lock keeps concurrent adds from both running Init or interleaving list
        /// updates. The finally block releases the lock even when Init or Advise throws.
        /// </summary>
        public void add_OnStatusChange(global::ROBOFORMLib.DRoboFormButtonEvents_OnStatusChangeEventHandler d)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // Setup is lazy. The first add, and the first add after every handler has been
                // removed, look up the connection point and create a fresh sink list.
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                global::ROBOFORMLib.DRoboFormButtonEvents_SinkHelper sinkHelper = new global::ROBOFORMLib.DRoboFormButtonEvents_SinkHelper();
                int cookie = 0;
                // If Advise throws, the sink is neither stored nor given a delegate, so no
                // registration is left half-recorded.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnStatusChangeDelegate = d;
                // Adding the same delegate twice creates two sinks, so the handler then runs twice
                // per event and must be removed twice.
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes at most one sink per call: the first one whose delegate equals d. A handler that
        /// was never added, or a null list, leaves the state unchanged.
        /// </summary>
        public void remove_OnStatusChange(global::ROBOFORMLib.DRoboFormButtonEvents_OnStatusChangeEventHandler d)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // count is read before the loop and before RemoveAt, so it includes the sink
                    // about to be removed.
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count))
                    {
                        for (
                        ; (index < count); 
                        index = (index + 1))
                        {
                            global::ROBOFORMLib.DRoboFormButtonEvents_SinkHelper sinkHelper = ((global::ROBOFORMLib.DRoboFormButtonEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            // Delegate equality compares target and method, so a different
                            // delegate instance wrapping the same method on the same object still
                            // matches.
                            if (((sinkHelper.m_OnStatusChangeDelegate != null) 
                                        && sinkHelper.m_OnStatusChangeDelegate.Equals(d)))
                            {
                                // The sink leaves the list, then its cookie tells the connection
                                // point which registration to drop.
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // If other sinks remain, the connection point stays alive for
                                // them. For example, with three sinks count is 3, so the loop
                                // breaks here and two stay registered. With one sink, count is 1
                                // and the teardown below runs.
                                if ((count > 1))
                                {
                                    break;
                                }
                                // With no sinks left, the connection point wrapper is released and
                                // both fields are set to null, which sends the next add back
                                // through Init.
                                global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }
        #endregion
        
        #region Init Event
        
        /// <summary>
        /// Only add_OnStatusChange calls Init, and it does so while holding the lock. If the
        /// container has no matching connection point, FindConnectionPoint throws before either
        /// field is assigned.
        /// </summary>
        private void Init()
        {
            global::System.Runtime.InteropServices.ComTypes.IConnectionPoint tmp = null;
            // The Guid(byte[]) constructor requires exactly 16 bytes and throws ArgumentException
            // for any other length.
            System.Guid tmpGuid = new System.Guid(new byte[] {
                        34,
                        171,
                        67,
                        151,
                        2,
                        126,
                        89,
                        65,
                        150,
                        221,
                        175,
                        50,
                        103,
                        233,
                        100,
                        150});
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpGuid, out tmp);
            m_ConnectionPoint = ((global::System.Runtime.InteropServices.ComTypes.IConnectionPoint)(tmp));
            // A new empty list replaces the old one, which is consistent because Init runs only
            // while m_ConnectionPoint is null.
            m_aEventSinkHelpers = new global::System.Collections.ArrayList();
        }
        #endregion
        #region IDisposable implementation
        
        /// <summary>
        /// Dispose hands teardown to Cleanup, then tells the garbage collector not to run a
        /// finalizer for this provider.
        /// </summary>
        public void Dispose()
        {
            Cleanup();
            global::System.GC.SuppressFinalize(this);
        }
        
        #endregion
    }
    
    /// <summary>
    /// Numbers the sink's single event. rbheStatusChange is 1, the same value as the DispId on
    /// OnStatusChange.
    /// </summary>
    public enum EnRoboFormButtonEvents
    {
        #region Definitions
        
        rbheStatusChange = 1,
        #endregion
    }
    #endregion
}
