' Each test shows Form1 on a device list of its own, as the program does, and works it as a user would.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' The form is expected to list microphones first, then speakers, each in file order: Mic, Line
    ''' In, Speakers, Mono Speaker. Mic, with 1 in its middle field, is the one-channel device in
    ''' the slider test.
    ''' </summary>
    Private Const Devices As String = "speaker, 2, Speakers" & vbLf & "microphone, 1, Mic" & vbLf &
        "microphone, 2, Line In" & vbLf & "speaker, 1, Mono Speaker"
    Private Const IsMute As String = "Selected Playback device or Audio recording device is Mute"
    Private Const IsNotMute As String = "Selected Playback device or Audio recording device is not Mute"

    ''' <summary>
    ''' Each test gets a fresh instance, so each test has its own temporary device file, and Dispose
    ''' deletes it.
    ''' </summary>
    Private ReadOnly list As String = Path.GetTempFileName()
    Private form As Form1

    ''' <summary>
    ''' The environment variable applies to the whole process, so it must be set before Form1 is
    ''' constructed; Start keeps that order.
    ''' </summary>
    Private Sub WriteList(lines As String)
        File.WriteAllText(list, lines)
        Environment.SetEnvironmentVariable("SOUNDVOLUME_DEVICES", list)
    End Sub

    Private Function Start(lines As String) As Form1
        WriteList(lines)
        form = New Form1()
        form.Show()
        Return form
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing Then form.Dispose()
        File.Delete(list)
    End Sub

    ''' <summary>
    ''' The late-bound Items call lets one helper read both ComboBox and ListBox entries.
    ''' </summary>
    Private Shared Function Items(box As Object) As String()
        Return CType(box.Items, IEnumerable).Cast(Of Object)().Select(Function(i) i.ToString()).ToArray()
    End Function

    ' The texts of the message boxes that the action shows, each closed as it opens.
    Private Shared Function Messages(action As Action) As List(Of String)
        ' Tick runs on the UI thread, so it fires only while the action pumps messages, as a modal
        ' message box does with its own loop. Each open form other than Form1 is read through its
        ' private msgbox_text field and then closed, which lets the action return. If the action
        ' shows no box, the list stays empty.
        Dim shown As New List(Of String)
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick,
            Sub()
                ' ToArray takes a snapshot first, because closing a form changes
                ' Application.OpenForms.
                For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) TypeOf f IsNot Form1).ToArray()
                    shown.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                    box.Close()
                Next
            End Sub
        closer.Start()
        action()
        closer.Dispose()
        Return shown
    End Function

    ''' <summary>
    ''' Setting Value alone does not raise Scroll. Invoking the protected OnScroll raises Scroll, so
    ''' the form's handler runs as it would after a user drag.
    ''' </summary>
    Private Shared Sub Scroll(bar As TrackBar, position As Integer)
        bar.Value = position
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Messages are pumped until done returns True or the time runs out, so timers inside the form
    ''' can fire while the test waits.
    ''' </summary>
    Private Shared Sub Pump(seconds As Double, Optional done As Func(Of Boolean) = Nothing)
        Dim stopAt As Date = Date.Now.AddSeconds(seconds)
        While Date.Now < stopAt AndAlso (done Is Nothing OrElse Not done())
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    <Fact>
    Public Sub Start_OpensTheWindowWithTheDeviceList()
        WriteList(Devices)
        Dim title As String = Nothing, names As String() = Nothing
        ' Invoking the entry point blocks in the program's own message loop. This timer captures
        ' the first open form and closes it, which ends the loop so Invoke returns.
        Dim probe As New Timer With {.Interval = 100}
        AddHandler probe.Tick,
            Sub()
                Dim main As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault()
                If main Is Nothing Then Return
                probe.Stop()
                title = main.Text
                If TypeOf main Is Form1 Then names = Items(CType(main, Form1).ComboBox1)
                main.Close()
            End Sub
        probe.Start()
        GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        probe.Dispose()
        Assert.Equal("Volume of Playback , Recording device for Windows 11/10, Windows 8, Windows 7, Vista", title)
        Assert.Equal({"Mic", "Line In", "Speakers", "Mono Speaker"}, names)
    End Sub

    <Fact>
    Public Sub DeviceList_ListsMicrophonesThenSpeakersAndSelectsTheFirst()
        Start(Devices)
        Assert.Equal({"Mic", "Line In", "Speakers", "Mono Speaker"}, Items(form.ComboBox1))
        Assert.Equal(0, form.ComboBox1.SelectedIndex)
        Assert.Equal(100, form.TrackBar1.Value)
    End Sub

    <Fact>
    Public Sub DeviceList_EmptyListSelectsNothingAndShowsNoError()
        ' Start runs inside Messages, so any error box raised while loading an empty list would be
        ' caught and fail the test.
        Assert.Empty(Messages(Sub() Start("")))
        Assert.Empty(Items(form.ComboBox1))
        Assert.Equal(-1, form.ComboBox1.SelectedIndex)
    End Sub

    <Fact>
    Public Sub SelectDevice_MovesTheSlidersToItsLevels()
        Start(Devices)
        form.ComboBox1.SelectedIndex = 1
        Scroll(form.TrackBar1, 30)
        Scroll(form.TrackBar2, 40)
        Scroll(form.TrackBar3, 50)
        ' Mic has one channel: its balances read -1, and those sliders stay where they were.
        form.ComboBox1.SelectedIndex = 0
        Assert.Equal({100, 40, 50}, {form.TrackBar1.Value, form.TrackBar2.Value, form.TrackBar3.Value})
        form.ComboBox1.SelectedIndex = 2
        Assert.Equal({100, 100, 100}, {form.TrackBar1.Value, form.TrackBar2.Value, form.TrackBar3.Value})
        form.ComboBox1.SelectedIndex = 1
        Assert.Equal({30, 40, 50}, {form.TrackBar1.Value, form.TrackBar2.Value, form.TrackBar3.Value})
    End Sub

    <Fact>
    Public Sub IsMute_ShowsTheStateOfTheSelectedDevice()
        Start(Devices)
        Assert.Equal({IsNotMute}, Messages(AddressOf form.Button1.PerformClick))
        form.Button2.PerformClick()
        Assert.Equal({IsMute}, Messages(AddressOf form.Button1.PerformClick))
    End Sub

    <Fact>
    Public Sub Mute_MutesTheSelectedDeviceOnly()
        Start(Devices)
        form.ComboBox1.SelectedIndex = 2
        form.Button2.PerformClick()
        Assert.True(form.AxSoundVolume1.W7GetDeviceMute())
        For Each other As Integer In {0, 1, 3}
            form.ComboBox1.SelectedIndex = other
            Assert.False(form.AxSoundVolume1.W7GetDeviceMute())
        Next
    End Sub

    <Fact>
    Public Sub UnMute_UnmutesTheSelectedDevice()
        Start(Devices)
        form.Button2.PerformClick()
        form.Button3.PerformClick()
        Assert.Equal({IsNotMute}, Messages(AddressOf form.Button1.PerformClick))
    End Sub

    <Theory>
    <InlineData("TrackBar1", "W7GetDeviceVolume")>
    <InlineData("TrackBar2", "W7GetDeviceLeftBalance")>
    <InlineData("TrackBar3", "W7GetDeviceRightBalance")>
    Public Sub Slider_SetsTheSelectedDeviceLevel(bar As String, level As String)
        Start(Devices)
        form.ComboBox1.SelectedIndex = 2
        ' A slider position of 35 becomes a level of 0.35 on the selected device only; Line In at
        ' index 1 still reads 1.0.
        Scroll(CType(form.Controls.Find(bar, True)(0), TrackBar), 35)
        Assert.Equal(0.35, CallByName(form.AxSoundVolume1, level, CallType.Method))
        form.ComboBox1.SelectedIndex = 1
        Assert.Equal(1.0, CallByName(form.AxSoundVolume1, level, CallType.Method))
    End Sub

    <Fact>
    Public Sub DeviceChanged_RefillsTheListOnce()
        Start(Devices)
        Scroll(form.TrackBar1, 20)
        form.ComboBox1.SelectedIndex = 2
        ' The form must notice the rewritten file by itself. The first Pump waits up to 10 s for
        ' the notice, and the second allows 1.5 s for a duplicate to appear.
        File.WriteAllText(list, Devices.Replace("microphone, 2, Line In", "speaker, 2, USB Headset"))
        Pump(10, Function() form.ListBox1.Items.Count > 0)
        Pump(1.5)
        Assert.Equal({"Device changed"}, Items(form.ListBox1))
        Assert.Equal({"Mic", "Speakers", "USB Headset", "Mono Speaker"}, Items(form.ComboBox1))
        Assert.Equal(0, form.ComboBox1.SelectedIndex)
        ' Mic is still listed, so it kept its volume.
        Assert.Equal(20, form.TrackBar1.Value)
    End Sub

    <Fact>
    Public Sub DeviceChanged_NotRaisedWhenTheSameDevicesAreWrittenAgain()
        Start(Devices)
        ' Only a trailing line feed differs, so the device set is the same and the form must raise
        ' no change.
        File.WriteAllText(list, Devices & vbLf)
        Pump(1.5)
        Assert.Empty(form.ListBox1.Items)
    End Sub
End Class
