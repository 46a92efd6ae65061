/*
 * Exposes the burner component to Windows Forms code as a control that creates the component and
 * forwards each property and method call to it unchanged. Events take a separate path: the
 * component's connection-point events reach the event provider, which calls lambdas registered in
 * the constructor, and those raise the control's events with this control as sender. The two
 * argument classes carry the progress value and the error number and text. The provider's sinks
 * stay advised until Dispose runs with disposing set.
 */
namespace AxAudio_Data_Burner_AX
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;
    using Microsoft.VisualBasic;

    /// <summary>
    /// Windows Forms wrapper of the burner component, as an ActiveX import would make it. It is a
    /// plain control, since AxHost cannot create the component's window off Windows: the
    /// component is created by its ProgId, its events arrive through the event provider, and the
    /// control raises them again with itself as the sender. It is invisible at run time.
    /// </summary>
    public class AxcAudioDataBurner : Control, ISupportInitialize
    {
        /// <summary>
        /// Set once in the constructor and never replaced; every property and method of the control
        /// forwards to this object.
        /// </summary>
        private Audio_Data_Burner_AX.cAudioDataBurner ocx;

        /// <summary>
        /// Holds one advised sink for each event hooked in the constructor; it is disposed with the
        /// control.
        /// </summary>
        private Audio_Data_Burner_AX.__cAudioDataBurner_EventProvider eventProvider;

        public event EventHandler ClosingSession;

        public event EventHandler Finished;

        public event EventHandler StartBurning;

        public event __cAudioDataBurner_BurnProgressEventHandler BurnProgress;

        public event __cAudioDataBurner_ErrorEventHandler Error;

        public AxcAudioDataBurner()
        {
            this.Visible = false;
            // Interaction.CreateObject throws when nothing is registered under this ProgId, and
            // the cast throws InvalidCastException if the object lacks the interface, so either
            // failure stops the control from being constructed.
            this.ocx = (Audio_Data_Burner_AX.cAudioDataBurner)Interaction.CreateObject("Audio_Data_Burner_AX.cAudioDataBurner");
            // The provider casts the component to IConnectionPointContainer in its constructor, so
            // a component without connection points fails here. No connection point is requested
            // yet.
            this.eventProvider = new Audio_Data_Burner_AX.__cAudioDataBurner_EventProvider(this.ocx);
            // The provider implements the event interface explicitly, so its events can be hooked
            // only through a variable of the interface type.
            Audio_Data_Burner_AX.__cAudioDataBurner_Event events = this.eventProvider;
            // Each += below advises its own sink on the component's connection point, so all five
            // sinks are advised even when no one handles the control's events; the
            // null-conditional Invoke makes such an event do nothing.
            events.ClosingSession += () => this.ClosingSession?.Invoke(this, EventArgs.Empty);
            events.Finished += () => this.Finished?.Invoke(this, EventArgs.Empty);
            events.StartBurning += () => this.StartBurning?.Invoke(this, EventArgs.Empty);
            // The component's short percentage is copied unchanged into the argument object; it is
            // not clamped.
            events.BurnProgress += nPercent => this.BurnProgress?.Invoke(this, new __cAudioDataBurner_BurnProgressEvent(nPercent));
            events.Error += (errNum, errDescription) => this.Error?.Invoke(this, new __cAudioDataBurner_ErrorEvent(errNum, errDescription));
        }

        /// <summary>
        /// The control's saved state. The component keeps no state of its own here, so it is only
        /// held for the designer.
        /// </summary>
        public AxHost.State OcxState { get; set; }

        /// <summary>
        /// Empty, like EndInit: property values go to the component as soon as they are set and are
        /// not held back until EndInit.
        /// </summary>
        public void BeginInit()
        {
        }

        public void EndInit()
        {
        }

        /// <summary>
        /// Each get and set reaches the component directly, with no caching in the control, so a
        /// value read back is whatever the component reports.
        /// </summary>
        public virtual string VolumeID
        {
            get { return this.ocx.VolumeID; }
            set { this.ocx.VolumeID = value; }
        }

        public virtual string SystemID
        {
            get { return this.ocx.SystemID; }
            set { this.ocx.SystemID = value; }
        }

        public virtual string PublisherID
        {
            get { return this.ocx.PublisherID; }
            set { this.ocx.PublisherID = value; }
        }

        public virtual string AppID
        {
            get { return this.ocx.AppID; }
            set { this.ocx.AppID = value; }
        }

        public virtual bool EjectAfterWrite
        {
            get { return this.ocx.EjectAfterWrite; }
            set { this.ocx.EjectAfterWrite = value; }
        }

        /// <summary>
        /// Like the members below, it adds no checks: return values and exceptions from the
        /// component pass through unchanged.
        /// </summary>
        public virtual int Init(string sKey)
        {
            return this.ocx.Init(sKey);
        }

        public virtual void About()
        {
            this.ocx.About();
        }

        public virtual void DisplayRegistration()
        {
            this.ocx.DisplayRegistration();
        }

        public virtual int GetCdsX()
        {
            return this.ocx.GetCdsX();
        }

        public virtual string GetCdsXVal(int lCDIndex)
        {
            return this.ocx.GetCdsXVal(lCDIndex);
        }

        public virtual int GetSpeedsX(string sDrvID)
        {
            return this.ocx.GetSpeedsX(sDrvID);
        }

        public virtual int GetSpeedsXVal(int lSpeedIndex)
        {
            return this.ocx.GetSpeedsXVal(lSpeedIndex);
        }

        public virtual bool FileAdd(string sFileName)
        {
            return this.ocx.FileAdd(sFileName);
        }

        public virtual bool FileRemove(string sFileName)
        {
            return this.ocx.FileRemove(sFileName);
        }

        public virtual object Burn(string sDrvID, int lSpeed)
        {
            return this.ocx.Burn(sDrvID, lSpeed);
        }

        public virtual object Cancel()
        {
            return this.ocx.Cancel();
        }

        public virtual int OpenDrive(string sDrvID)
        {
            return this.ocx.OpenDrive(sDrvID);
        }

        public virtual int CloseDrive(string sDrvID)
        {
            return this.ocx.CloseDrive(sDrvID);
        }

        public virtual bool IsDriveOpened(string sDrvID)
        {
            return this.ocx.IsDriveOpened(sDrvID);
        }

        public virtual bool IsDriveReady(string sDrvID)
        {
            return this.ocx.IsDriveReady(sDrvID);
        }

        public virtual bool IsEmptyMedia(string sDrvID)
        {
            return this.ocx.IsEmptyMedia(sDrvID);
        }

        public virtual int DiskSize(string sDrvID)
        {
            return this.ocx.DiskSize(sDrvID);
        }

        /// <summary>
        /// Unadvises every sink on the component's connection point.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // The provider is disposed only on an explicit Dispose. On the finalizer path its
            // sinks stay advised.
            if (disposing)
            {
                this.eventProvider.Dispose();
            }
            base.Dispose(disposing);
        }
    }

    /// <summary>
    /// Unlike the component's own event delegates, which take the bare values, this delegate adds
    /// the sender and wraps the values in an argument object.
    /// </summary>
    public delegate void __cAudioDataBurner_BurnProgressEventHandler(object sender, __cAudioDataBurner_BurnProgressEvent e);

    public class __cAudioDataBurner_BurnProgressEvent
    {
        public short nPercent;

        public __cAudioDataBurner_BurnProgressEvent(short nPercent)
        {
            this.nPercent = nPercent;
        }
    }

    public delegate void __cAudioDataBurner_ErrorEventHandler(object sender, __cAudioDataBurner_ErrorEvent e);

    public class __cAudioDataBurner_ErrorEvent
    {
        public int errNum;

        public string errDescription;

        public __cAudioDataBurner_ErrorEvent(int errNum, string errDescription)
        {
            this.errNum = errNum;
            this.errDescription = errDescription;
        }
    }
}
