''' <summary>
''' Shows a device list for the sound control and lets the user read or change the selected device's
''' mute state, volume and left/right balance. The list is built from microphone names first, then
''' speaker names. Picking an entry makes it the control's current device and copies its volume and
''' balance into the three track bars. Track bar positions are divided by 100 to get values from 0
''' to 1. When the control raises DeviceChanged, the list is rebuilt and the first entry is selected
''' again.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Init control, this code must be run just 1 time
        Me.AxSoundVolume1.InitControl()

        ' This runs after InitControl because the refresh reads device counts and names from the
        ' control.
        Refresh_DevicesComboBox()


    End Sub

  
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Get mute state of Playback device or Recording device
        Dim ismute As Boolean
        ' This reads the device last set by the combo box selection.
        ismute = Me.AxSoundVolume1.W7GetDeviceMute
        If (ismute = True) Then
            MessageBox.Show("Selected Playback device or Audio recording device is Mute")
        Else
            MessageBox.Show("Selected Playback device or Audio recording device is not Mute")
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Mute Playback device or Recording device
        Me.AxSoundVolume1.W7SetDeviceMute(True)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.AxSoundVolume1.W7SetDeviceMute(False)
    End Sub


    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        Dim r As Double

        ' A position of 75 sends a volume of 0.75.
        r = TrackBar1.Value / 100

        Me.AxSoundVolume1.W7SetDeviceVolume(r)

    End Sub

    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        Dim r As Double

        r = TrackBar2.Value / 100

        ' balance.Left must be a Single value between 0 and 1, where 1 is left only.
        Me.AxSoundVolume1.W7SetDeviceLeftBalance(r)
    End Sub

    Private Sub TrackBar3_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar3.Scroll
        Dim r As Double

        r = TrackBar3.Value / 100

        ' balance.Right must be a Single value between 0 and 1, where 0 is right only.
        Me.AxSoundVolume1.W7SetDeviceRightBalance(r)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim r, r1, r2 As Double

        ' The device is chosen by its display name, so the text must match a name from the
        ' control's lists.
        Me.AxSoundVolume1.W7SetCurrentDevice(Me.ComboBox1.Text)

        r = Me.AxSoundVolume1.W7GetDeviceVolume
        ' This reverses the scaling, so a volume of 0.4 puts the bar at 40.
        TrackBar1.Value = r * 100

        r1 = Me.AxSoundVolume1.W7GetDeviceLeftBalance
        ' A reading of -1 is skipped, so the bar keeps its previous position.
        If (r1 <> -1) Then
            TrackBar2.Value = r1 * 100
        End If


        r2 = Me.AxSoundVolume1.W7GetDeviceRightBalance
        If (r2 <> -1) Then
            TrackBar3.Value = r2 * 100
        End If

    End Sub

    Private Sub AxSoundVolume1_DeviceChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AxSoundVolume1.DeviceChanged
        ListBox1.Items.Add("Device changed")
        ' when this event was run, devices manufacture was changed, we must run refresh devices 
        Me.AxSoundVolume1.RefreshDevices()

        Refresh_DevicesComboBox()
    End Sub

    Sub Refresh_DevicesComboBox()
        Dim c As Integer

        ' Clearing first keeps names from being added twice when the list is rebuilt after
        ' DeviceChanged.
        ComboBox1.Items.Clear()
        If (Me.AxSoundVolume1.IsVistaWindows7) Then

            ' Get devices count
            For c = 0 To Me.AxSoundVolume1.W7GetMicrophonesCount - 1
                ComboBox1.Items.Add(Me.AxSoundVolume1.W7GetMicrophonesName(c))

            Next

            ' Get devices count
            For c = 0 To Me.AxSoundVolume1.W7GetSpeakersCount - 1
                ComboBox1.Items.Add(Me.AxSoundVolume1.W7GetSpeakersName(c))

            Next

            If (ComboBox1.Items.Count > 0) Then
                ' Clearing set the index to -1, so this raises SelectedIndexChanged, which loads
                ' the first device's settings.
                ComboBox1.SelectedIndex = 0
            End If
        Else
            MessageBox.Show("This sample need win vista or window 7")
        End If

    End Sub
End Class
