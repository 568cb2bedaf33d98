Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports Camera_On_and_Off
Imports Xunit

''' <summary>
''' Drives the shown PZTPower form as a user would: settingfile points at a temp file, buttons are
''' clicked with PerformClick and controls are found by name.
''' </summary>
Public Class PZTPowerTests

    ''' <summary>
    ''' Each address becomes one line of a fresh temp file, and settingfile is pointed at it before
    ''' Show, because Show raises the form's Load event and LoadRestoresAddressesAndCount expects
    ''' loading to read these lines.
    ''' </summary>
    Private Shared Function ShowForm(ParamArray addresses As String()) As PZTPower
        Dim form As New PZTPower()
        form.settingfile = Path.GetTempFileName()
        File.WriteAllLines(form.settingfile, addresses)
        form.Show()
        Return form
    End Function

    Private Shared Function Find(form As Form, name As String) As Control
        ' Passing True searches nested containers too; the first match is taken, so a name that no
        ' control has throws an index error rather than returning Nothing.
        Return form.Controls.Find(name, True)(0)
    End Function

    Private Shared Sub Choose(form As Form, count As String)
        ' Assigning a string to SelectedItem selects it only if an equal item is in the list; the
        ' tests rely on that selection change to show or hide cameras.
        CType(Find(form, "CBCount"), ComboBox).SelectedItem = count
    End Sub

    ''' <summary>
    ''' Clicks the button with cameras listening at 127.0.0.1 to 127.0.0.3 and returns what each
    ''' received, in hex, or Nothing for a camera that got no connection.
    ''' </summary>
    Private Shared Function Sent(form As Form, button As String) As String()
        ' The listeners exist before the click, so a connection the click handler opens is queued
        ' in the listener backlog rather than refused.
        Dim cameras = {1, 2, 3}.Select(Function(n) New TcpListener(IPAddress.Parse("127.0.0." & n), 5678)).ToArray()
        Try
            For Each camera In cameras
                camera.Start()
            Next
            ' PerformClick runs the click handler synchronously on this thread, so every
            ' connection it makes is already queued when Received checks below.
            CType(Find(form, button), Button).PerformClick()
            Return cameras.Select(AddressOf Received).ToArray()
        Finally
            For Each camera In cameras
                ' Stopping in Finally frees port 5678 on each address even when an assertion or
                ' the click fails, so the next call can bind again.
                camera.Stop()
            Next
        End Try
    End Function

    Private Shared Function Received(camera As TcpListener) As String
        ' Pending does not wait, so a camera counts as unreached exactly when nothing was queued
        ' by the time the click returned.
        If Not camera.Pending() Then Return Nothing
        Using client = camera.AcceptTcpClient(), frame As New MemoryStream()
            ' CopyTo reads until the sender closes its side, so this blocks on a connection that
            ' is left open.
            client.GetStream().CopyTo(frame)
            ' For example, bytes 81 01 04 00 02 FF become "81-01-04-00-02-FF" and then "81 01 04
            ' 00 02 FF".
            Return BitConverter.ToString(frame.ToArray()).Replace("-", " ")
        End Using
    End Function

    <Fact>
    Public Sub LoadRestoresAddressesAndCount()
        Using form = ShowForm("127.0.0.1", "127.0.0.2", "127.0.0.3")
            Assert.Equal("127.0.0.1", Find(form, "TxtIP1").Text)
            Assert.Equal("127.0.0.2", Find(form, "TxtIP2").Text)
            Assert.Equal("127.0.0.3", Find(form, "TxtIP3").Text)
            Assert.Equal("3", Find(form, "CBCount").Text)
            For Each name In {"TxtIP4", "TxtIP5", "cbCamera4", "cbCamera5"}
                Assert.False(Find(form, name).Visible, name)
            Next
            Assert.True(Find(form, "cbCamera3").Visible)
        End Using
        ' Seven lines with two empty ones are expected to give a count of 5, so empty lines are
        ' not counted.
        Using form = ShowForm("127.0.0.1", "127.0.0.2", "127.0.0.3", "127.0.0.4", "127.0.0.5", "", "")
            Assert.Equal("127.0.0.5", Find(form, "TxtIP5").Text)
            Assert.Equal("5", Find(form, "CBCount").Text)
        End Using
    End Sub

    <Fact>
    Public Sub CountShowsThatManyCameras()
        Using form = ShowForm("127.0.0.1")
            Choose(form, "5")
            For n = 1 To 5
                Assert.True(Find(form, "TxtIP" & n).Visible AndAlso Find(form, "cbCamera" & n).Visible, "camera " & n)
            Next
            ' Going from 5 back to 1 checks that controls are hidden again, not only shown.
            Choose(form, "1")
            Assert.True(Find(form, "TxtIP1").Visible AndAlso Find(form, "cbCamera1").Visible)
            For n = 2 To 5
                Assert.False(Find(form, "TxtIP" & n).Visible OrElse Find(form, "cbCamera" & n).Visible, "camera " & n)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesTheAddressesUpToTheCount()
        Using form = ShowForm("127.0.0.1", "127.0.0.2", "127.0.0.3", "127.0.0.4", "127.0.0.5")
            ' With five addresses loaded and 2 chosen, saving must keep only the first two lines.
            Choose(form, "2")
            CType(Find(form, "BtnSave"), Button).PerformClick()
            Assert.Equal({"127.0.0.1", "127.0.0.2"}, File.ReadAllLines(form.settingfile))
        End Using
        ' First start: neither the settings file nor its folder is there yet.
        Using form As New PZTPower()
            ' The random folder name means neither the folder nor the file exists, so loading is
            ' expected to give a count of 0 and saving must create the folder.
            form.settingfile = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "settings.txt")
            form.Show()
            Assert.Equal("0", Find(form, "CBCount").Text)
            Choose(form, "1")
            Find(form, "TxtIP1").Text = "127.0.0.1"
            CType(Find(form, "BtnSave"), Button).PerformClick()
            Assert.Equal({"127.0.0.1"}, File.ReadAllLines(form.settingfile))
        End Using
    End Sub

    <Theory>
    <InlineData("BtnOn", "81 01 04 00 02 FF")>
    <InlineData("BtnOFF", "81 01 04 00 03 FF")>
    Public Sub OnAndOffGoToTheCamerasUpToTheCount(button As String, frame As String)
        Using form = ShowForm("127.0.0.1", "127.0.0.2", "127.0.0.3")
            Choose(form, "2")
            ' With count 2 the first two listeners get the frame and the third gets no connection,
            ' shown as Nothing.
            Assert.Equal({frame, frame, Nothing}, Sent(form, button))
        End Using
    End Sub

    <Fact>
    Public Sub PositionsGoToTheCheckedCameras()
        Using form = ShowForm("127.0.0.1", "127.0.0.2", "127.0.0.3")
            Choose(form, "1")
            CType(Find(form, "cbCamera1"), CheckBox).Checked = True
            ' The count is 1 but cameras 1 and 3 are checked, so presets must follow the check
            ' boxes: for n = 3 both receive "81 01 04 3F 02 03 FF" and camera 2 gets nothing.
            CType(Find(form, "cbCamera3"), CheckBox).Checked = True
            For n = 1 To 4
                Dim frame = "81 01 04 3F 02 0" & n & " FF"
                Assert.Equal({frame, Nothing, frame}, Sent(form, "btnPreset" & n))
            Next
        End Using
    End Sub

End Class
