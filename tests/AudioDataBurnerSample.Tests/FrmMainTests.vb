Imports AudioDataBurner_Sample
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Xunit

' Each test makes its own writers folder (D at 7040 or 3520 KB/s, E at 176), shows frmMain on it
' and clicks its buttons. A timer answers the message box or file dialog that a click opens.
Public Class FrmMainTests
    Implements IDisposable

    ''' <summary>
    ''' Tests drive frmMain through its buttons against writer folders under a random temp root,
    ''' which the constructor builds and names in BURNER_DRIVES, and which Dispose deletes. Open
    ''' shows the form and lets it settle; Click presses a button while a timer answers whatever
    ''' modal window the press opens; PumpUntil keeps the message loop turning until a condition
    ''' holds; Burn chains adding files, starting the burn and waiting for "Finished". The shared
    ''' form field lets Dispose free the form and lets the timer tell the main form from a modal
    ''' one.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly drives As String = Path.Combine(root, "drives")
    ''' <summary>
    ''' Burned files for writer D are expected here; D is the first writer, and the tests expect it
    ''' to be selected at start.
    ''' </summary>
    Private ReadOnly disc As String = Path.Combine(drives, "D (CD-RW)", "disc")
    Private form As frmMain

    Public Sub New()
        Writer("D (CD-RW)", "7040", "3520")
        Writer("E (DVD-RW)", "176")
        ' The variable is process-wide, so the constructor sets it again before every test;
        ' WithNoWritersTheListsStayEmpty overrides it only for its own run.
        Environment.SetEnvironmentVariable("BURNER_DRIVES", drives)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing Then form.Dispose()
        ' The recursive delete removes the writers, the audio files and any disc output together.
        Directory.Delete(root, True)
    End Sub

    Private Sub Writer(ByVal name As String, ByVal ParamArray speeds() As String)
        Directory.CreateDirectory(Path.Combine(drives, name))
        ' One speed per line, so D has two entries and E has one.
        File.WriteAllLines(Path.Combine(drives, name, "speeds.txt"), speeds)
    End Sub

    Private Function AudioFile(ByVal name As String, ByVal size As Integer) As String
        Dim data(size - 1) As Byte
        ' Seeding with the size gives each file arbitrary bytes; burn tests compare the disc copy
        ' byte for byte with the source.
        Call New Random(size).NextBytes(data)
        File.WriteAllBytes(Path.Combine(root, name), data)
        Return Path.Combine(root, name)
    End Function

    Private Function Open() As frmMain
        form = New frmMain()
        form.Show()
        ' Pumps pending window messages so the form has finished showing before a test inspects
        ' it.
        Application.DoEvents()
        Return form
    End Function

    ' Clicks the button; a timer answers the modal form that the click opens: a file dialog gets
    ' fileName (Nothing cancels it), a message box is closed. Returns the message, or Nothing.
    Private Function Click(ByVal button As Button, Optional ByVal fileName As String = Nothing) As String
        Dim message As String = Nothing
        ' A Windows Forms timer ticks on the UI thread even inside the modal loop that
        ' PerformClick enters, so it can reach the dialog; without it the click would wait for a
        ' person.
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                For Each modal As Form In Application.OpenForms
                    ' The first open form that is not the main form is taken as the modal one.
                    If modal Is form Then Continue For
                    ' Mono's message box keeps its text in this field.
                    Dim text = modal.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    ' File dialogs have no such field, so message stays Nothing for them.
                    If text IsNot Nothing Then message = text.GetValue(modal)
                    If fileName Is Nothing Then
                        modal.Close()
                    Else
                        ' Types the path into the dialog's editable combo box, then presses its
                        ' accept button.
                        modal.Controls.OfType(Of ComboBox).First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                        CType(modal.AcceptButton, Button).PerformClick()
                    End If
                    ' One modal is answered per tick; the timer keeps ticking until End Using
                    ' disposes it after the click returns.
                    Exit For
                Next
            End Sub
            timer.Start()
            button.PerformClick()
        End Using
        Return message
    End Function

    Private Sub PumpUntil(ByVal done As Func(Of Boolean))
        Dim watch = Stopwatch.StartNew()
        ' After 20 seconds the loop gives up, and the assertion then fails the test if the
        ' condition never held.
        Do Until done() OrElse watch.Elapsed > TimeSpan.FromSeconds(20)
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(done())
    End Sub

    Private Function Rows() As String()
        ' lstFiles is the host control; its only child is the inner ListView holding the rows.
        Return CType(form.lstFiles.Controls(0), ListView).Items.Cast(Of ListViewItem).Select(Function(row) row.Text).ToArray()
    End Function

    Private Sub Burn(ByVal ParamArray files() As String)
        For Each file In files
            Click(form.cmdAddFile, file)
        Next
        Click(form.cmdBurn)
        ' The burn finishes after Click returns, so messages must be pumped until the status reads
        ' "Finished".
        PumpUntil(Function() form.sbar.SimpleText = "Finished")
    End Sub

    <Fact>
    Public Sub StartListsTheWritersAndSelectsTheFirst()
        Open()
        Assert.Equal({"D (CD-RW)", "E (DVD-RW)"}, form.cboDrv.Items.Cast(Of Object).Select(Function(item) item.ToString()))
        Assert.Equal(0, form.cboDrv.SelectedIndex)
    End Sub

    <Fact>
    Public Sub WithNoWritersTheListsStayEmpty()
        Environment.SetEnvironmentVariable("BURNER_DRIVES", Path.Combine(root, "none"))
        Open()
        Assert.Empty(form.cboDrv.Items)
        Assert.Empty(form.cboSpeed.Items)
    End Sub

    <Fact>
    Public Sub EachWriterListsItsSpeedsAndMax()
        Open()
        ' Each pair holds the expected texts and ItemData for one writer; 7040 KB/s shows as 40x
        ' because 7040 / 176 = 40. After the first pass the loop selects writer E.
        For Each expected In {({"7040 KB/s (40x)", "3520 KB/s (20x)", "Max."}, {7040, 3520, &HFFFF}), ({"176 KB/s (1x)", "Max."}, {176, &HFFFF})}
            Assert.Equal(expected.Item1, Enumerable.Range(0, form.cboSpeed.Items.Count).Select(Function(i) VB6.GetItemString(form.cboSpeed, i)))
            Assert.Equal(expected.Item2, Enumerable.Range(0, form.cboSpeed.Items.Count).Select(Function(i) VB6.GetItemData(form.cboSpeed, i)))
            ' The last entry, "Max.", is selected by default.
            Assert.Equal(form.cboSpeed.Items.Count - 1, form.cboSpeed.SelectedIndex)
            form.cboDrv.SelectedIndex = 1
        Next
    End Sub

    <Fact>
    Public Sub AddFilesAndRemoveTheSelectedOne()
        Dim first = AudioFile("a.mp3", 1000), second = AudioFile("b.wav", 2000)
        Open()
        Click(form.cmdAddFile)
        Assert.Empty(Rows())
        Click(form.cmdAddFile, first)
        Click(form.cmdAddFile, second)
        Assert.Equal({first, second}, Rows())

        ' With no row selected, Remove leaves both rows in place.
        form.cmdRemFile.PerformClick()
        Assert.Equal({first, second}, Rows())
        CType(form.lstFiles.Controls(0), ListView).Items(1).Selected = True
        form.cmdRemFile.PerformClick()
        Assert.Equal({first}, Rows())
        ' The removed file can be added again, while a file still in the list is refused.
        Assert.True(form.cAudioDataBurner1.FileAdd(second))
        Assert.False(form.cAudioDataBurner1.FileAdd(first))
    End Sub

    <Fact>
    Public Sub BurnPutsTheFilesOnTheDiscAndOpensTheTray()
        Dim first = AudioFile("a.mp3", 300000), second = AudioFile("b.wav", 200000)
        Open()
        Click(form.cmdAddFile, first)
        Click(form.cmdAddFile, second)
        Click(form.cmdBurn)
        Assert.Equal("Starting burning...", form.sbar.SimpleText)
        PumpUntil(Function() form.sbar.SimpleText = "Finished")
        Assert.Equal(100, form.prg.Value)
        Assert.Equal(File.ReadAllBytes(first), File.ReadAllBytes(Path.Combine(disc, "a.mp3")))
        Assert.Equal(File.ReadAllBytes(second), File.ReadAllBytes(Path.Combine(disc, "b.wav")))
        ' After a finished burn, writer D's tray reports open.
        Assert.True(form.cAudioDataBurner1.IsDriveOpened("D"))
    End Sub

    <Fact>
    Public Sub BurnWithNoFilesShowsTheComponentsMessage()
        Open()
        Assert.Equal("There are no files to burn.", Click(form.cmdBurn))
        ' No disc folder appears when there was nothing to burn.
        Assert.False(Directory.Exists(disc))
    End Sub

    <Fact>
    Public Sub CancelStopsTheBurn()
        Dim file = AudioFile("a.mp3", 200000)
        Open()
        ' Writer E runs at 176 KB/s, slow enough for Cancel to land part-way through the burn.
        form.cboDrv.SelectedIndex = 1
        Click(form.cmdAddFile, file)
        Click(form.cmdBurn)
        Dim target = Path.Combine(drives, "E (DVD-RW)", "disc", "a.mp3")
        PumpUntil(Function() IO.File.Exists(target) AndAlso New FileInfo(target).Length > 0)
        Assert.Equal("Burning was cancelled.", Click(form.cmdCancel))
        Dim written = New FileInfo(target).Length
        Dim watch = Stopwatch.StartNew()
        ' Waits half a second, then checks that the file stopped growing and the status never
        ' reached "Finished".
        PumpUntil(Function() watch.ElapsedMilliseconds > 500)
        Assert.Equal(written, New FileInfo(target).Length)
        Assert.True(written < 200000)
        Assert.Equal("Starting burning...", form.sbar.SimpleText)
    End Sub

    <Fact>
    Public Sub OpenCloseAndToggleTheTray()
        Open()
        Dim opened As New List(Of Boolean)
        ' The door button is pressed twice to show that it toggles.
        For Each button In {form.cmdOpenCD, form.cmdClose, form.cmdOpenCloseDoor, form.cmdOpenCloseDoor}
            button.PerformClick()
            opened.Add(form.cAudioDataBurner1.IsDriveOpened("D"))
        Next
        Assert.Equal({True, False, True, False}, opened)
    End Sub

    <Fact>
    Public Sub IsEmptyShowsWhetherTheDiscIsBlank()
        Open()
        Assert.Equal("True", Click(form.cmdIsEmpty))
        Burn(AudioFile("a.mp3", 1000))
        ' The burn leaves the tray open, so it is closed before asking whether the disc is blank.
        form.cmdClose.PerformClick()
        Assert.Equal("False", Click(form.cmdIsEmpty))
    End Sub

    <Fact>
    Public Sub DiskSizeShowsTheBytesOnTheDisc()
        Open()
        Burn(AudioFile("a.mp3", 1000), AudioFile("b.wav", 2345))
        ' 1000 + 2345 = 3345 bytes from the two burned files.
        Assert.Equal("3345", Click(form.cmdDiskSize))
    End Sub

    <Fact>
    Public Sub AboutShowsTheComponentsAboutBox()
        Open()
        Assert.StartsWith("Audio Data Burner AX", Click(form.cmdAbout))
    End Sub

    <Fact>
    Public Sub RegistrationShowsTheComponentStaysInTrialMode()
        Open()
        Assert.Contains("trial mode and is not registered", Click(form.cmdRegistration))
    End Sub
End Class
