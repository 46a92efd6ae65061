' A Windows Forms front end drives an audio burning ActiveX control named cAudioDataBurner1. On
' load the form initialises the control and fills the drive list, and choosing a drive refills the
' speed list. The buttons add or remove files, burn, and open, close or query the drive, each
' passing the first character of the selected drive entry as the drive. Events from the control
' update the progress bar, set the status bar text or show error text. A shared DefInstance
' property keeps one default instance of the form.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        ' A new form becomes the default instance when DefInstance is creating it (the flag is
        ' set), or when it is the type that holds the assembly's entry point. The Try swallows a
        ' failure from that check, such as EntryPoint being Nothing.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try 
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' cmdAddFile_Click has no Handles clause, so it is wired here; adding a Handles clause as
        ' well would make it run twice per click.
        AddHandler cmdAddFile.Click, AddressOf cmdAddFile_Click
    End Sub
#End Region 

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmMain
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmMain
        Get
            ' A disposed form is replaced with a new one, so DefInstance still works after the
            ' form has been closed.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag tells the constructor to claim itself as the default instance without
                ' checking the entry point.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmMain()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmMain)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

#Region "This sample illustrates the use of Audio DataBurner object.   "

	Private Sub cboDrv_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDrv.SelectedIndexChanged
		ListSpeedsX()
	End Sub
	
	Private Sub cmdAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAbout.Click
		cAudioDataBurner1.About()
	End Sub
	
	Private Sub cmdAddFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		dlg.Filter = "Audio files (*.mp3;*.wav;*.wma;*.ogg;*.ape)|*.mp3;*.wav;*.wma;*.ogg;*.ape"
		dlg.ShowOpen()
		' A row is added to lstFiles only when the control accepts the file. This keeps the list
		' matching the control's file set, which cmdRemFile_Click relies on because it removes
		' files by their path text.
		If cAudioDataBurner1.FileAdd(dlg.FileName) Then lstFiles.ListItems.Add( ,  , dlg.FileName)
	End Sub
	
	Private Sub cmdBurn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBurn.Click
		cAudioDataBurner1.VolumeID = "MP3 CD Burner"
		cAudioDataBurner1.SystemID = "CDFS"
		cAudioDataBurner1.PublisherID = "3"
		cAudioDataBurner1.AppID = "4"
		cAudioDataBurner1.EjectAfterWrite = True
		' The speed comes from the ItemData of the selected entry, so the "Max." entry passes
		' &HFFFF.
		cAudioDataBurner1.Burn(Strings.Left(VB6.GetItemString(cboDrv, cboDrv.SelectedIndex), 1), VB6.GetItemData(cboSpeed, cboSpeed.SelectedIndex))
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		cAudioDataBurner1.Cancel()
	End Sub
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		cAudioDataBurner1.CloseDrive(Strings.Left(VB6.GetItemString(cboDrv, cboDrv.SelectedIndex), 1))
	End Sub
	
	Private Sub cmdDiskSize_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDiskSize.Click
		MsgBox(cAudioDataBurner1.DiskSize(Strings.Left(VB6.GetItemString(cboDrv, cboDrv.SelectedIndex), 1)))
	End Sub
	
	Private Sub cmdIsEmpty_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIsEmpty.Click
		MsgBox(cAudioDataBurner1.IsEmptyMedia(Strings.Left(VB6.GetItemString(cboDrv, cboDrv.SelectedIndex), 1)))
	End Sub
	
	Private Sub cmdOpenCD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOpenCD.Click
		cAudioDataBurner1.OpenDrive(Strings.Left(VB6.GetItemString(cboDrv, cboDrv.SelectedIndex), 1))
	End Sub
	
	Private Sub cmdOpenCloseDoor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOpenCloseDoor.Click
		Dim Drv As String
		Drv = Strings.Left(VB6.GetItemString(cboDrv, cboDrv.SelectedIndex), 1)
		' One button toggles the tray, based on the state the control reports.
		If cAudioDataBurner1.IsDriveOpened(Drv) Then
			cAudioDataBurner1.CloseDrive(Drv)
		Else
			cAudioDataBurner1.OpenDrive(Drv)
		End If
	End Sub
	
	Private Sub cmdRegistration_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRegistration.Click
		cAudioDataBurner1.DisplayRegistration()
	End Sub
	
	Private Sub cmdRemFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemFile.Click
		If lstFiles.SelectedItem Is Nothing Then Exit Sub
		' The row is removed only if the control reports that it removed the file.
		If cAudioDataBurner1.FileRemove(lstFiles.SelectedItem.Text) Then lstFiles.ListItems.Remove(lstFiles.SelectedItem.Index)
	End Sub
	
	Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Init runs before ListCdsX, so the control has been initialised before any drive query.
		cAudioDataBurner1.Init("Trial Mode.")
		ListCdsX()
	End Sub
	
	Private Sub ListCdsX()
		Dim i As Short
		Dim Count As Integer
		' GetCdsX returns a count, and each value is then fetched by a 1-based index through
		' GetCdsXVal.
		Count = cAudioDataBurner1.GetCdsX()
		For i = 1 To Count
			cboDrv.Items.Add(cAudioDataBurner1.GetCdsXVal(i))
		Next 
		' Setting the index raises SelectedIndexChanged, which fills the speed list for the first
		' drive.
		If Count > 0 Then cboDrv.SelectedIndex = 0
	End Sub
	
	Private Sub ListSpeedsX()
		Dim Drv As String
		Dim i As Short
		Dim Count As Integer
		Drv = Strings.Left(VB6.GetItemString(cboDrv, cboDrv.SelectedIndex), 1)
		Count = cAudioDataBurner1.GetSpeedsX(Drv)
		cboSpeed.Items.Clear()
		For i = 1 To Count
			' The label shows the KB/s value and its integer multiple of 176. For example, 1764
			' gives "1764 KB/s (10x)".
			cboSpeed.Items.Add(cAudioDataBurner1.GetSpeedsXVal(i) & " KB/s (" & cAudioDataBurner1.GetSpeedsXVal(i) \ 176 & "x)")
			VB6.SetItemData(cboSpeed, i - 1, cAudioDataBurner1.GetSpeedsXVal(i))
		Next 
		cboSpeed.Items.Add("Max.")
		' After the loop, i is Count + 1, so i - 1 is the index of the "Max." row. For example,
		' with Count = 3, rows 0 to 2 hold speeds and row 3 is "Max.".
		VB6.SetItemData(cboSpeed, i - 1, &HFFFF)
		' The last row, "Max.", is selected by default.
		cboSpeed.SelectedIndex = cboSpeed.Items.Count - 1
		'Legend:
		'max.	max speed
		'for sorting purposes speed is stored also by ItemData method
	End Sub
	
	Private Sub cAudioDataBurner1_BurnProgress(ByVal eventSender As System.Object, ByVal eventArgs As AxAudio_Data_Burner_AX.__cAudioDataBurner_BurnProgressEvent) Handles cAudioDataBurner1.BurnProgress
		' The percentage is written straight into the progress bar's value.
		prg.Value = eventArgs.nPercent
	End Sub
	
	Private Sub cAudioDataBurner1_ClosingSession(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cAudioDataBurner1.ClosingSession
		sbar.SimpleText = "Closing session..."
	End Sub
	
	Private Sub cAudioDataBurner1_Error(ByVal eventSender As System.Object, ByVal eventArgs As AxAudio_Data_Burner_AX.__cAudioDataBurner_ErrorEvent) Handles cAudioDataBurner1.Error
		MsgBox(eventArgs.errDescription)
	End Sub
	
	Private Sub cAudioDataBurner1_Finished(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cAudioDataBurner1.Finished
		sbar.SimpleText = "Finished"
	End Sub
	
	Private Sub cAudioDataBurner1_StartBurning(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cAudioDataBurner1.StartBurning
		sbar.SimpleText = "Starting burning..."
	End Sub

#End Region 

End Class
