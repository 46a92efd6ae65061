#pragma warning disable 1591, 0465

namespace Audio_Data_Burner_AX {

internal sealed partial class __cAudioDataBurner_EventProvider
{
    // Each event of __cAudioDataBurner_Event hands on to the matching add_ and remove_ method,
    // which advise or unadvise a sink helper on the component's connection point.
    event __cAudioDataBurner_ClosingSessionEventHandler __cAudioDataBurner_Event.ClosingSession
    {
        add
        {
            this.add_ClosingSession(value);
        }
        remove
        {
            this.remove_ClosingSession(value);
        }
    }
    
    event __cAudioDataBurner_FinishedEventHandler __cAudioDataBurner_Event.Finished
    {
        add
        {
            this.add_Finished(value);
        }
        remove
        {
            this.remove_Finished(value);
        }
    }
    
    event __cAudioDataBurner_StartBurningEventHandler __cAudioDataBurner_Event.StartBurning
    {
        add
        {
            this.add_StartBurning(value);
        }
        remove
        {
            this.remove_StartBurning(value);
        }
    }
    
    event __cAudioDataBurner_BurnProgressEventHandler __cAudioDataBurner_Event.BurnProgress
    {
        add
        {
            this.add_BurnProgress(value);
        }
        remove
        {
            this.remove_BurnProgress(value);
        }
    }
    
    event __cAudioDataBurner_ErrorEventHandler __cAudioDataBurner_Event.Error
    {
        add
        {
            this.add_Error(value);
        }
        remove
        {
            this.remove_Error(value);
        }
    }
    
    public void Finalize()
    {
        System.Threading.Monitor.Enter(this);
        try
        {
            // Unadvises every sink still advised, then releases the connection point. Nothing
            // is advised before the first add or after the last remove.
            if ((this.m_ConnectionPoint != null))
            {
                foreach (__cAudioDataBurner_SinkHelper tmpSink in this.m_aEventSinkHelpers)
                {
                    this.m_ConnectionPoint.Unadvise(tmpSink.m_dwCookie);
                }
                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
            }
        }
        catch (System.Exception)
        {
            // Cleanup never throws: ReleaseComObject refuses a connection point that is not a
            // COM object, as under Mono.
        }
        finally
        {
            System.Threading.Monitor.Exit(this);
        }
    }
}

}

#pragma warning restore 1591, 0465
