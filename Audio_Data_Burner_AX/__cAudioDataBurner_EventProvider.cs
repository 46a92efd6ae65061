/*
 * Connects a COM object's outgoing events to .NET delegates for five events: ClosingSession,
 * Finished, StartBurning, BurnProgress and Error. Each add_ method looks up the connection point
 * on first use, advises a new sink helper that carries the handler, and keeps that helper in a
 * shared list. Each remove_ method finds the first helper holding an equal delegate of its kind
 * and unadvises it by its cookie. Once the list would be empty, it releases the connection point
 * and drops the list, so the next add starts over. All of these methods lock on the instance, so
 * adds and removes from different threads are serialized.
 */
#pragma warning disable 1591

namespace Audio_Data_Burner_AX {

internal sealed partial class __cAudioDataBurner_EventProvider : 
    __cAudioDataBurner_Event, 
    System.IDisposable
{
    /// <summary>
    /// Set once by the constructor and read only by Init, which asks it for the event connection
    /// point.
    /// </summary>
    private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
    /// <summary>
    /// Null until the first add, and null again after the last remove. It holds one helper per live
    /// subscription, whatever the event kind, so its Count covers all five events together.
    /// </summary>
    private System.Collections.ArrayList m_aEventSinkHelpers;
    /// <summary>
    /// Null means not yet connected. Every add_ method tests this field to decide whether Init must
    /// run first.
    /// </summary>
    private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
    
    /// <summary>
    /// Precondition: the caller holds the instance lock, and m_ConnectionPoint is null.
    /// </summary>
    private void Init()
    {
        // These 16 bytes are the interface ID of the outgoing event interface passed to
        // FindConnectionPoint; the Guid(byte[]) constructor requires exactly 16 of them.
        System.Guid tmpGuid = new System.Guid(new byte[] {
                    101,
                    22,
                    208,
                    51,
                    103,
                    187,
                    159,
                    70,
                    191,
                    232,
                    79,
                    202,
                    135,
                    54,
                    148,
                    222});
        // A failing HRESULT surfaces as an exception here, before the list is created. Both fields
        // then stay null, so a later add simply tries Init again.
        this.m_ConnectionPointContainer.FindConnectionPoint(ref tmpGuid, out this.m_ConnectionPoint);
        // A fresh list is made each time the connection point is obtained, so no helpers from an
        // earlier, released connection survive.
        this.m_aEventSinkHelpers = new System.Collections.ArrayList();
    }
    
    /// <summary>
    /// Builds one new helper per call, so subscribing the same handler twice advises twice and
    /// needs two removes.
    /// </summary>
    public void add_ClosingSession(__cAudioDataBurner_ClosingSessionEventHandler handler)
    {
        // The lock covers the whole check-then-initialise step, so two threads cannot both run
        // Init and leak a connection point.
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((this.m_ConnectionPoint == null))
            {
                Init();
            }
            __cAudioDataBurner_SinkHelper tmpSinkHelper = new __cAudioDataBurner_SinkHelper();
            // Advise passes the helper to the COM object as its sink and writes the cookie
            // straight into the helper; remove_ needs that cookie later to unadvise this exact
            // subscription.
            this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
            tmpSinkHelper.m_ClosingSessionDelegate = handler;
            // The list keeps each helper reachable and lets the remove_ methods find its cookie.
            // If Advise throws, this line is skipped and nothing is recorded.
            this.m_aEventSinkHelpers.Add(tmpSinkHelper);
        }
        finally
        {
            // Releasing in finally means an exception from Init or Advise does not leave the
            // instance locked.
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Removes at most one subscription: the first helper whose ClosingSession delegate equals the
    /// handler.
    /// </summary>
    public void remove_ClosingSession(__cAudioDataBurner_ClosingSessionEventHandler handler)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // The list is null when nothing was ever added or the last subscription was already
            // removed; in that case the call does nothing.
            if ((this.m_aEventSinkHelpers != null))
            {
                // This count spans helpers of every event kind. With one ClosingSession and one
                // Finished helper, tmpCount is 2, so removing the ClosingSession one keeps the
                // connection open for Finished.
                int tmpCount = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((0 < tmpCount))
                {
                    do
                    {
                        __cAudioDataBurner_SinkHelper tmpSink = ((__cAudioDataBurner_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // Delegate.Equals compares target and method, so a separately created
                        // delegate for the same method on the same object still matches. Helpers
                        // for other event kinds have a null field here and are skipped.
                        if (((tmpSink.m_ClosingSessionDelegate != null) 
                                    && (tmpSink.m_ClosingSessionDelegate.Equals(handler) == true)))
                        {
                            // The loop always breaks after a removal, so the index shift caused by
                            // RemoveAt never matters.
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            // The helper is already out of the list, so if Unadvise throws, the
                            // entry stays removed while the lock is still released by finally.
                            this.m_ConnectionPoint.Unadvise(tmpSink.m_dwCookie);
                            // Count was taken before RemoveAt, so 1 < tmpCount means other
                            // subscriptions remain: with three registered, tmpCount is 3, two are
                            // left, and the connection point must stay open for them.
                            if ((1 < tmpCount))
                            {
                                break;
                            }
                            // Reached only when tmpCount was 1, meaning the removed helper was the
                            // last subscription of any kind. Releasing the runtime callable
                            // wrapper and nulling both fields makes the next add call Init again.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        // If no helper matches, the loop ends after tmpCount steps and nothing
                        // changes.
                        i = (i + 1);
                    }
                    while ((i < tmpCount));
                }
            }
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Same steps as add_ClosingSession, but the handler goes into the helper's Finished slot; each
    /// helper carries exactly one delegate.
    /// </summary>
    public void add_Finished(__cAudioDataBurner_FinishedEventHandler handler)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((this.m_ConnectionPoint == null))
            {
                Init();
            }
            __cAudioDataBurner_SinkHelper tmpSinkHelper = new __cAudioDataBurner_SinkHelper();
            this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
            tmpSinkHelper.m_FinishedDelegate = handler;
            this.m_aEventSinkHelpers.Add(tmpSinkHelper);
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Same search-and-release steps as remove_ClosingSession, matched on the Finished slot; the
    /// last removal of any kind closes the connection.
    /// </summary>
    public void remove_Finished(__cAudioDataBurner_FinishedEventHandler handler)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((this.m_aEventSinkHelpers != null))
            {
                int tmpCount = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((0 < tmpCount))
                {
                    do
                    {
                        __cAudioDataBurner_SinkHelper tmpSink = ((__cAudioDataBurner_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((tmpSink.m_FinishedDelegate != null) 
                                    && (tmpSink.m_FinishedDelegate.Equals(handler) == true)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(tmpSink.m_dwCookie);
                            if ((1 < tmpCount))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < tmpCount));
                }
            }
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Same steps as add_ClosingSession, storing the handler in the StartBurning slot of a new
    /// helper.
    /// </summary>
    public void add_StartBurning(__cAudioDataBurner_StartBurningEventHandler handler)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((this.m_ConnectionPoint == null))
            {
                Init();
            }
            __cAudioDataBurner_SinkHelper tmpSinkHelper = new __cAudioDataBurner_SinkHelper();
            this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
            tmpSinkHelper.m_StartBurningDelegate = handler;
            this.m_aEventSinkHelpers.Add(tmpSinkHelper);
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Same as remove_ClosingSession, matched on the StartBurning slot.
    /// </summary>
    public void remove_StartBurning(__cAudioDataBurner_StartBurningEventHandler handler)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((this.m_aEventSinkHelpers != null))
            {
                int tmpCount = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((0 < tmpCount))
                {
                    do
                    {
                        __cAudioDataBurner_SinkHelper tmpSink = ((__cAudioDataBurner_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((tmpSink.m_StartBurningDelegate != null) 
                                    && (tmpSink.m_StartBurningDelegate.Equals(handler) == true)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(tmpSink.m_dwCookie);
                            if ((1 < tmpCount))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < tmpCount));
                }
            }
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Same steps as add_ClosingSession, storing the handler in the BurnProgress slot of a new
    /// helper.
    /// </summary>
    public void add_BurnProgress(__cAudioDataBurner_BurnProgressEventHandler handler)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((this.m_ConnectionPoint == null))
            {
                Init();
            }
            __cAudioDataBurner_SinkHelper tmpSinkHelper = new __cAudioDataBurner_SinkHelper();
            this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
            tmpSinkHelper.m_BurnProgressDelegate = handler;
            this.m_aEventSinkHelpers.Add(tmpSinkHelper);
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Same as remove_ClosingSession, matched on the BurnProgress slot.
    /// </summary>
    public void remove_BurnProgress(__cAudioDataBurner_BurnProgressEventHandler handler)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((this.m_aEventSinkHelpers != null))
            {
                int tmpCount = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((0 < tmpCount))
                {
                    do
                    {
                        __cAudioDataBurner_SinkHelper tmpSink = ((__cAudioDataBurner_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((tmpSink.m_BurnProgressDelegate != null) 
                                    && (tmpSink.m_BurnProgressDelegate.Equals(handler) == true)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(tmpSink.m_dwCookie);
                            if ((1 < tmpCount))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < tmpCount));
                }
            }
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Same steps as add_ClosingSession, storing the handler in the Error slot of a new helper.
    /// </summary>
    public void add_Error(__cAudioDataBurner_ErrorEventHandler handler)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((this.m_ConnectionPoint == null))
            {
                Init();
            }
            __cAudioDataBurner_SinkHelper tmpSinkHelper = new __cAudioDataBurner_SinkHelper();
            this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
            tmpSinkHelper.m_ErrorDelegate = handler;
            this.m_aEventSinkHelpers.Add(tmpSinkHelper);
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Same as remove_ClosingSession, matched on the Error slot.
    /// </summary>
    public void remove_Error(__cAudioDataBurner_ErrorEventHandler handler)
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            if ((this.m_aEventSinkHelpers != null))
            {
                int tmpCount = this.m_aEventSinkHelpers.Count;
                int i = 0;
                if ((0 < tmpCount))
                {
                    do
                    {
                        __cAudioDataBurner_SinkHelper tmpSink = ((__cAudioDataBurner_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if (((tmpSink.m_ErrorDelegate != null) 
                                    && (tmpSink.m_ErrorDelegate.Equals(handler) == true)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(tmpSink.m_dwCookie);
                            if ((1 < tmpCount))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        i = (i + 1);
                    }
                    while ((i < tmpCount));
                }
            }
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
    
    /// <summary>
    /// Only stores the container; the connection point lookup waits until the first add, so
    /// constructing the provider makes no COM calls.
    /// </summary>
    public __cAudioDataBurner_EventProvider(object pContainer)
    {
        // The cast throws InvalidCastException if the object does not implement
        // IConnectionPointContainer, so a bad argument fails here rather than at the first add.
        this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(pContainer));
    }
    /// <summary>
    /// Takes no lock, so it should not overlap with add_ or remove_ calls on other threads.
    /// </summary>
    public void Dispose()
    {
        // Runs the cleanup now. Finalize() is an ordinary method here, not a destructor, so C#
        // lets Dispose call it and the garbage collector never runs it a second time.
        this.Finalize();
        // Tells the runtime to skip finalization for this instance, because its cleanup has just
        // run.
        System.GC.SuppressFinalize(this);
    }
}

}

#pragma warning restore 1591
