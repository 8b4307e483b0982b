' Collects recording settings in a modal dialog: the sound capture device, the sample format and
' the output file. On load, the device list box is filled from the DirectSound capture device
' collection, and the first device and first format are selected. On OK, the chosen format, the
' device GUID and the trimmed file name are written into ModuleXML.Recorded, Standby is called and
' the dialog closes with OK. Cancel closes it without writing anything.
Imports Microsoft.DirectX.DirectSound
Imports System.drawing.drawing2d
Public Class FormRecorder
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Enumerated once, when the form is constructed. Load adds each description in this
    ''' collection's order, so a list box index is also an index into this collection.
    ''' </summary>
    Dim devices As CaptureDevicesCollection = New CaptureDevicesCollection

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The format index maps to four rates in groups of four: 0-3 are 48000, 4-7 are 44100, 8-11
    ''' are 22050, 12-15 are 11025 and 16-19 are 8000. Within each group the order is 16-bit stereo,
    ''' 8-bit stereo, 16-bit mono, then 8-bit mono. For example, index 6 is in group 1 (44100) at
    ''' position 2, so it gives 16-bit mono. The cases assume the list items follow this same order.
    ''' </summary>
    Private Sub OKcmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKcmd.Click

        ' convert dialog values to settings

        Select Case InputFormatlst.SelectedIndex

            Case 0

                ModuleXML.Recorded.SamplesPerSecond = 48000
                ModuleXML.Recorded.BitsPerSample = 16
                ModuleXML.Recorded.Channels = 2

            Case 1

                ModuleXML.Recorded.SamplesPerSecond = 48000
                ModuleXML.Recorded.BitsPerSample = 8
                ModuleXML.Recorded.Channels = 2

            Case 2


                ModuleXML.Recorded.SamplesPerSecond = 48000
                ModuleXML.Recorded.BitsPerSample = 16
                ModuleXML.Recorded.Channels = 1

            Case 3

                ModuleXML.Recorded.SamplesPerSecond = 48000
                ModuleXML.Recorded.BitsPerSample = 8
                ModuleXML.Recorded.Channels = 1

            Case 4

                ModuleXML.Recorded.SamplesPerSecond = 44100
                ModuleXML.Recorded.BitsPerSample = 16
                ModuleXML.Recorded.Channels = 2

            Case 5

                ModuleXML.Recorded.SamplesPerSecond = 44100
                ModuleXML.Recorded.BitsPerSample = 8
                ModuleXML.Recorded.Channels = 2

            Case 6

                ModuleXML.Recorded.SamplesPerSecond = 44100
                ModuleXML.Recorded.BitsPerSample = 16
                ModuleXML.Recorded.Channels = 1


            Case 7

                ModuleXML.Recorded.SamplesPerSecond = 44100
                ModuleXML.Recorded.BitsPerSample = 8
                ModuleXML.Recorded.Channels = 1

            Case 8

                ModuleXML.Recorded.SamplesPerSecond = 22050
                ModuleXML.Recorded.BitsPerSample = 16
                ModuleXML.Recorded.Channels = 2

            Case 9

                ModuleXML.Recorded.SamplesPerSecond = 22050
                ModuleXML.Recorded.BitsPerSample = 8
                ModuleXML.Recorded.Channels = 2

            Case 10

                ModuleXML.Recorded.SamplesPerSecond = 22050
                ModuleXML.Recorded.BitsPerSample = 16
                ModuleXML.Recorded.Channels = 1

            Case 11

                ModuleXML.Recorded.SamplesPerSecond = 22050
                ModuleXML.Recorded.BitsPerSample = 8
                ModuleXML.Recorded.Channels = 1

            Case 12

                ModuleXML.Recorded.SamplesPerSecond = 11025
                ModuleXML.Recorded.BitsPerSample = 16
                ModuleXML.Recorded.Channels = 2

            Case 13

                ModuleXML.Recorded.SamplesPerSecond = 11025
                ModuleXML.Recorded.BitsPerSample = 8
                ModuleXML.Recorded.Channels = 2

            Case 14

                ModuleXML.Recorded.SamplesPerSecond = 11025
                ModuleXML.Recorded.BitsPerSample = 16
                ModuleXML.Recorded.Channels = 1

            Case 15

                ModuleXML.Recorded.SamplesPerSecond = 11025
                ModuleXML.Recorded.BitsPerSample = 8
                ModuleXML.Recorded.Channels = 1

            Case 16

                ModuleXML.Recorded.SamplesPerSecond = 8000
                ModuleXML.Recorded.BitsPerSample = 16
                ModuleXML.Recorded.Channels = 2

            Case 17

                ModuleXML.Recorded.SamplesPerSecond = 8000
                ModuleXML.Recorded.BitsPerSample = 8
                ModuleXML.Recorded.Channels = 2

            Case 18

                ModuleXML.Recorded.SamplesPerSecond = 8000
                ModuleXML.Recorded.BitsPerSample = 16
                ModuleXML.Recorded.Channels = 1

            Case 19

                ModuleXML.Recorded.SamplesPerSecond = 8000
                ModuleXML.Recorded.BitsPerSample = 8
                ModuleXML.Recorded.Channels = 1

        End Select

        ' The same list index selects the device entry, because Load filled the list in collection
        ' order.
        ModuleXML.Recorded.CaptureDevice = devices(CaptureDeviceslst.SelectedIndex).DriverGuid
        ModuleXML.Recorded.Filename = Trim(Filenametxt.Text)
        ' Standby runs last, after every field it could read on Recorded has been assigned.
        ModuleXML.Recorded.Standby()

        ' Setting DialogResult closes the dialog when it is shown with ShowDialog and returns OK
        ' to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub FormRecorder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim device As DeviceInformation

        ' display the devices
        For Each device In devices
            CaptureDeviceslst.Items.Add(device.Description)
        Next

        ' Preselecting both lists means OK always has a device index and a format index to read.
        ' Format index 0 is 48000 Hz, 16-bit stereo.
        CaptureDeviceslst.SelectedIndex = 0

        InputFormatlst.SelectedIndex = 0

    End Sub

    Private Sub OpenFilecmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFilecmd.Click
        ' Because DefaultExt is set, a name typed without an extension gets .wav appended. The
        ' filter text alternates a description and a pattern.
        With SaveFileDialog
            .DefaultExt = ".wav"
            .Filter = "Wave Files|*.wav|All Files|*.*"
            ' On cancel the text box keeps the name it held.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then Filenametxt.Text = .FileName
        End With
    End Sub

    Private Sub Cancelcmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelcmd.Click
        ' Cancel changes no settings, because only the OK handler writes to ModuleXML.Recorded.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
