Imports System.Net.Sockets
Imports System.IO

''' <summary>
''' Form that sends on, off and preset commands to up to five cameras. Camera N always uses TxtIPN
''' for its address and cbCameraN for preset selection.
''' </summary>
Public Class PZTPower

    ''' <summary>
    ''' Fixed path shared by Load and Save, holding one address per line. Save creates its folder
    ''' when it is missing.
    ''' </summary>
    Public settingfile As String = "C:\ptzcamera\settings.txt"

    ''' <summary>
    ''' Sends the power-on frame to cameras 1 through the selected count, each over its own TCP
    ''' connection to port 5678.
    ''' </summary>
    Private Sub BtnOn_Click(sender As Object, e As EventArgs) Handles BtnOn.Click

        Dim CameraCount As Integer = CBCount.Text 'Number of cameras   
        ' Same frame as in BtnOFF_Click except for the fifth byte.
        Dim data = New Byte() {&H81, &H1, &H4, &H0, &H2, &HFF}

        ' All five clients are created on every click, even for fewer cameras, so the Close calls
        ' below can run on each of them without checking which were used.
        Dim clientSocket1 As New System.Net.Sockets.TcpClient()
        Dim serverStream1 As NetworkStream
        Dim clientSocket2 As New System.Net.Sockets.TcpClient()
        Dim serverStream2 As NetworkStream
        Dim clientSocket3 As New System.Net.Sockets.TcpClient()
        Dim serverStream3 As NetworkStream
        Dim clientSocket4 As New System.Net.Sockets.TcpClient()
        Dim serverStream4 As NetworkStream
        Dim clientSocket5 As New System.Net.Sockets.TcpClient()
        Try

            ' On and Off go to every camera up to the selected count and ignore the camera
            ' checkboxes. Cameras are contacted one after another from 1 upward, so the first
            ' failed connect or write skips the cameras after it.
            If CameraCount = 5 Then

                ' Connect runs on the UI thread and blocks it until the camera accepts or the
                ' attempt fails.
                clientSocket1.Connect(TxtIP1.Text, 5678) 'This is the IP of the camera
                serverStream1 = clientSocket1.GetStream()
                serverStream1.Write(data, 0, data.Length)


                clientSocket2.Connect(TxtIP2.Text, 5678) 'This is the IP of the camera
                serverStream2 = clientSocket2.GetStream()
                serverStream2.Write(data, 0, data.Length)


                clientSocket3.Connect(TxtIP3.Text, 5678) 'This is the IP of the camera
                serverStream3 = clientSocket3.GetStream()
                serverStream3.Write(data, 0, data.Length)

                clientSocket4.Connect(TxtIP4.Text, 5678) 'This is the IP of the camera
                serverStream4 = clientSocket4.GetStream()
                serverStream4.Write(data, 0, data.Length)


                clientSocket5.Connect(TxtIP5.Text, 5678) 'This is the IP of the camera

                Dim serverStream5 As NetworkStream = clientSocket5.GetStream()
                serverStream5.Write(data, 0, data.Length)


            ElseIf CameraCount = 4 Then

                clientSocket1.Connect(TxtIP1.Text, 5678) 'This is the IP of the camera
                serverStream1 = clientSocket1.GetStream()
                serverStream1.Write(data, 0, data.Length)


                clientSocket2.Connect(TxtIP2.Text, 5678) 'This is the IP of the camera
                serverStream2 = clientSocket2.GetStream()
                serverStream2.Write(data, 0, data.Length)


                clientSocket3.Connect(TxtIP3.Text, 5678) 'This is the IP of the camera
                serverStream3 = clientSocket3.GetStream()
                serverStream3.Write(data, 0, data.Length)

                clientSocket4.Connect(TxtIP4.Text, 5678) 'This is the IP of the camera
                serverStream4 = clientSocket4.GetStream()
                serverStream4.Write(data, 0, data.Length)

            ElseIf CameraCount = 3 Then

                clientSocket1.Connect(TxtIP1.Text, 5678) 'This is the IP of the camera
                serverStream1 = clientSocket1.GetStream()
                serverStream1.Write(data, 0, data.Length)

                clientSocket2.Connect(TxtIP2.Text, 5678) 'This is the IP of the camera
                serverStream2 = clientSocket2.GetStream()
                serverStream2.Write(data, 0, data.Length)

                clientSocket3.Connect(TxtIP3.Text, 5678) 'This is the IP of the camera
                serverStream3 = clientSocket3.GetStream()
                serverStream3.Write(data, 0, data.Length)

            ElseIf CameraCount = 2 Then

                clientSocket1.Connect(TxtIP1.Text, 5678) 'This is the IP of the camera
                serverStream1 = clientSocket1.GetStream()
                serverStream1.Write(data, 0, data.Length)

                clientSocket2.Connect(TxtIP2.Text, 5678) 'This is the IP of the camera
                serverStream2 = clientSocket2.GetStream()
                serverStream2.Write(data, 0, data.Length)

            ElseIf CameraCount = 1 Then

                clientSocket1.Connect(TxtIP1.Text, 5678) 'This is the IP of the camera
                serverStream1 = clientSocket1.GetStream()
                serverStream1.Write(data, 0, data.Length)

            End If

        Catch ex As Exception

            ' Any address, connect or write error ends up here and is shown in full; nothing is
            ' retried.
            MsgBox(ex.ToString)

        Finally

            ' Nothing is read back from the cameras; each connection is closed once the commands
            ' have been written or a send has failed. Closing a client that never connected is
            ' allowed.
            clientSocket1.Close()
            clientSocket2.Close()
            clientSocket3.Close()
            clientSocket4.Close()
            clientSocket5.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as BtnOn_Click, with the power-off frame.
    ''' </summary>
    Private Sub BtnOFF_Click(sender As Object, e As EventArgs) Handles BtnOFF.Click

        Dim CameraCount As Integer = CBCount.Text 'Number of cameras   
        ' Same frame as in BtnOn_Click except for the fifth byte.
        Dim data = New Byte() {&H81, &H1, &H4, &H0, &H3, &HFF}


        Dim clientSocket1 As New System.Net.Sockets.TcpClient()
        Dim serverStream1 As NetworkStream
        Dim clientSocket2 As New System.Net.Sockets.TcpClient()
        Dim serverStream2 As NetworkStream
        Dim clientSocket3 As New System.Net.Sockets.TcpClient()
        Dim serverStream3 As NetworkStream
        Dim clientSocket4 As New System.Net.Sockets.TcpClient()
        Dim serverStream4 As NetworkStream
        Dim clientSocket5 As New System.Net.Sockets.TcpClient()

        Try

            If CameraCount = 5 Then

                clientSocket1.Connect(TxtIP1.Text, 5678) 'This is the IP of the camera
                serverStream1 = clientSocket1.GetStream()
                serverStream1.Write(data, 0, data.Length)


                clientSocket2.Connect(TxtIP2.Text, 5678) 'This is the IP of the camera
                serverStream2 = clientSocket2.GetStream()
                serverStream2.Write(data, 0, data.Length)


                clientSocket3.Connect(TxtIP3.Text, 5678) 'This is the IP of the camera
                serverStream3 = clientSocket3.GetStream()
                serverStream3.Write(data, 0, data.Length)

                clientSocket4.Connect(TxtIP4.Text, 5678) 'This is the IP of the camera
                serverStream4 = clientSocket4.GetStream()
                serverStream4.Write(data, 0, data.Length)


                clientSocket5.Connect(TxtIP5.Text, 5678) 'This is the IP of the camera

                Dim serverStream5 As NetworkStream = clientSocket5.GetStream()
                serverStream5.Write(data, 0, data.Length)


            ElseIf CameraCount = 4 Then

                clientSocket1.Connect(TxtIP1.Text, 5678) 'This is the IP of the camera
                serverStream1 = clientSocket1.GetStream()
                serverStream1.Write(data, 0, data.Length)


                clientSocket2.Connect(TxtIP2.Text, 5678) 'This is the IP of the camera
                serverStream2 = clientSocket2.GetStream()
                serverStream2.Write(data, 0, data.Length)


                clientSocket3.Connect(TxtIP3.Text, 5678) 'This is the IP of the camera
                serverStream3 = clientSocket3.GetStream()
                serverStream3.Write(data, 0, data.Length)

                clientSocket4.Connect(TxtIP4.Text, 5678) 'This is the IP of the camera
                serverStream4 = clientSocket4.GetStream()
                serverStream4.Write(data, 0, data.Length)

            ElseIf CameraCount = 3 Then

                clientSocket1.Connect(TxtIP1.Text, 5678) 'This is the IP of the camera
                serverStream1 = clientSocket1.GetStream()
                serverStream1.Write(data, 0, data.Length)

                clientSocket2.Connect(TxtIP2.Text, 5678) 'This is the IP of the camera
                serverStream2 = clientSocket2.GetStream()
                serverStream2.Write(data, 0, data.Length)

                clientSocket3.Connect(TxtIP3.Text, 5678) 'This is the IP of the camera
                serverStream3 = clientSocket3.GetStream()
                serverStream3.Write(data, 0, data.Length)

            ElseIf CameraCount = 2 Then

                clientSocket1.Connect(TxtIP1.Text, 5678) 'This is the IP of the camera
                serverStream1 = clientSocket1.GetStream()
                serverStream1.Write(data, 0, data.Length)

                clientSocket2.Connect(TxtIP2.Text, 5678) 'This is the IP of the camera
                serverStream2 = clientSocket2.GetStream()
                serverStream2.Write(data, 0, data.Length)

            ElseIf CameraCount = 1 Then

                clientSocket1.Connect(TxtIP1.Text, 5678) 'This is the IP of the camera
                serverStream1 = clientSocket1.GetStream()
                serverStream1.Write(data, 0, data.Length)

            End If

        Catch ex As Exception

            MsgBox(ex.ToString)

        Finally

            clientSocket1.Close()
            clientSocket2.Close()
            clientSocket3.Close()
            clientSocket4.Close()
            clientSocket5.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Stores the addresses for the selected number of cameras so the next start restores them.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim cameraCount As Integer = CBCount.Text
        Directory.CreateDirectory(Path.GetDirectoryName(settingfile))
        ' This StreamWriter constructor replaces any existing contents of the file instead of
        ' appending.
        Dim writer As New StreamWriter(settingfile)

        ' Only the first cameraCount addresses are written, one per line, so lowering the count
        ' and saving drops the higher addresses from the file. For example, with five addresses
        ' entered and the count set to 2, the file ends up with two lines and the next load shows
        ' two cameras.
        If cameraCount = 5 Then
            writer.WriteLine(TxtIP1.Text)
            writer.WriteLine(TxtIP2.Text)
            writer.WriteLine(TxtIP3.Text)
            writer.WriteLine(TxtIP4.Text)
            writer.WriteLine(TxtIP5.Text)
        ElseIf cameraCount = 4 Then
            writer.WriteLine(TxtIP1.Text)
            writer.WriteLine(TxtIP2.Text)
            writer.WriteLine(TxtIP3.Text)
            writer.WriteLine(TxtIP4.Text)

        ElseIf cameraCount = 3 Then
            writer.WriteLine(TxtIP1.Text)
            writer.WriteLine(TxtIP2.Text)
            writer.WriteLine(TxtIP3.Text)
        ElseIf cameraCount = 2 Then
            writer.WriteLine(TxtIP1.Text)
            writer.WriteLine(TxtIP2.Text)
        ElseIf cameraCount = 1 Then
            writer.WriteLine(TxtIP1.Text)

        End If
        writer.Close()
    End Sub

    ''' <summary>
    ''' Restores the addresses and the camera count from the settings file when the form opens.
    ''' </summary>
    Private Sub PZTPower_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim CameraCount As Integer = 0

        ' Before the first Save there is no settings file; it is read as an empty one.
        Dim reader As TextReader = TextReader.Null
        Try
            reader = New StreamReader(settingfile)
        Catch ex As FileNotFoundException
        Catch ex As DirectoryNotFoundException
        End Try
        ' Each line of the settings file is one camera address, in camera order, and the number of
        ' lines read becomes the camera count. For example, a file with three lines fills TxtIP1
        ' to TxtIP3 and sets the count to 3. Lines after the fifth are not read.
        While reader.Peek >= 0 AndAlso CameraCount < 5
            CameraCount += 1
            If CameraCount = 1 Then
                TxtIP1.Text = reader.ReadLine
            ElseIf CameraCount = 2 Then
                TxtIP2.Text = reader.ReadLine
            ElseIf CameraCount = 3 Then
                TxtIP3.Text = reader.ReadLine
            ElseIf CameraCount = 4 Then
                TxtIP4.Text = reader.ReadLine
            ElseIf CameraCount = 5 Then
                TxtIP5.Text = reader.ReadLine
            End If
        End While

        ' The count is taken from the number of lines in the file rather than stored separately,
        ' so it stays correct only while Save writes exactly one line per camera.
        CBCount.Text = CameraCount.ToString
        reader.Close()

    End Sub

    ''' <summary>
    ''' Shows the first N address fields and camera checkboxes and hides the rest. Numbers other
    ''' than 1 to 5 leave the visibility as it was.
    ''' </summary>
    Private Sub CBCount_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBCount.SelectedIndexChanged
        If CBCount.Text = 1 Then
            LblIP1.Visible = True
            TxtIP1.Visible = True

            LblIP2.Visible = False
            TxtIP2.Visible = False

            LblIP3.Visible = False
            TxtIP3.Visible = False

            LblIP4.Visible = False
            TxtIP4.Visible = False

            LblIP5.Visible = False
            TxtIP5.Visible = False

            cbCamera1.Visible = True
            cbCamera2.Visible = False
            cbCamera3.Visible = False
            cbCamera4.Visible = False
            cbCamera5.Visible = False
        ElseIf CBCount.Text = 2 Then
            LblIP1.Visible = True
            TxtIP1.Visible = True

            LblIP2.Visible = True
            TxtIP2.Visible = True

            LblIP3.Visible = False
            TxtIP3.Visible = False

            LblIP4.Visible = False
            TxtIP4.Visible = False

            LblIP5.Visible = False
            TxtIP5.Visible = False

            cbCamera1.Visible = True
            cbCamera2.Visible = True
            cbCamera3.Visible = False
            cbCamera4.Visible = False
            cbCamera5.Visible = False
        ElseIf CBCount.Text = 3 Then
            LblIP1.Visible = True
            TxtIP1.Visible = True

            LblIP2.Visible = True
            TxtIP2.Visible = True

            LblIP3.Visible = True
            TxtIP3.Visible = True

            LblIP4.Visible = False
            TxtIP4.Visible = False

            LblIP5.Visible = False
            TxtIP5.Visible = False

            cbCamera1.Visible = True
            cbCamera2.Visible = True
            cbCamera3.Visible = True
            cbCamera4.Visible = False
            cbCamera5.Visible = False
        ElseIf CBCount.Text = 4 Then
            LblIP1.Visible = True
            TxtIP1.Visible = True

            LblIP2.Visible = True
            TxtIP2.Visible = True

            LblIP3.Visible = True
            TxtIP3.Visible = True

            LblIP4.Visible = True
            TxtIP4.Visible = True

            LblIP5.Visible = False
            TxtIP5.Visible = False

            cbCamera1.Visible = True
            cbCamera2.Visible = True
            cbCamera3.Visible = True
            cbCamera4.Visible = True
            cbCamera5.Visible = False
        ElseIf CBCount.Text = 5 Then
            LblIP1.Visible = True
            TxtIP1.Visible = True

            LblIP2.Visible = True
            TxtIP2.Visible = True

            LblIP3.Visible = True
            TxtIP3.Visible = True

            LblIP4.Visible = True
            TxtIP4.Visible = True

            LblIP5.Visible = True
            TxtIP5.Visible = True

            cbCamera1.Visible = True
            cbCamera2.Visible = True
            cbCamera3.Visible = True
            cbCamera4.Visible = True
            cbCamera5.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Sends the preset 1 frame to each checked camera, each over its own TCP connection to port
    ''' 5678.
    ''' </summary>
    Private Sub btnPreset1_Click(sender As Object, e As EventArgs) Handles btnPreset1.Click
        Dim CameraCount As Integer = CBCount.Text 'Number of cameras   
        ' The four preset frames are identical except for the sixth byte, which runs 1 to 4 with
        ' the button number.
        Dim data = New Byte() {&H81, &H1, &H4, &H3F, &H2, &H1, &HFF} ' this is for preset 1

        Dim clientSocket1 As New System.Net.Sockets.TcpClient()
        Dim serverStream1 As NetworkStream
        Dim clientSocket2 As New System.Net.Sockets.TcpClient()
        Dim serverStream2 As NetworkStream
        Dim clientSocket3 As New System.Net.Sockets.TcpClient()
        Dim serverStream3 As NetworkStream
        Dim clientSocket4 As New System.Net.Sockets.TcpClient()
        Dim serverStream4 As NetworkStream
        Dim clientSocket5 As New System.Net.Sockets.TcpClient()

        Try

            ' Only the checkboxes decide which cameras get a preset; the camera count is not
            ' consulted here. Hiding a checkbox does not clear it, so a hidden box that is still
            ' checked is sent to as well. Cameras are tried in order 1 to 5, and the first failed
            ' connect or write skips the rest.
            If cbCamera1.Checked = True Then
                clientSocket1.Connect(TxtIP1.Text, 5678) 'This is the IP of the camera
                serverStream1 = clientSocket1.GetStream()
                serverStream1.Write(data, 0, data.Length)
            End If

            If cbCamera2.Checked = True Then
                clientSocket2.Connect(TxtIP2.Text, 5678) 'This is the IP of the camera
                serverStream2 = clientSocket2.GetStream()
                serverStream2.Write(data, 0, data.Length)
            End If

            If cbCamera3.Checked = True Then
                clientSocket3.Connect(TxtIP3.Text, 5678) 'This is the IP of the camera
                serverStream3 = clientSocket3.GetStream()
                serverStream3.Write(data, 0, data.Length)
            End If

            If cbCamera4.Checked = True Then
                clientSocket4.Connect(TxtIP4.Text, 5678) 'This is the IP of the camera
                serverStream4 = clientSocket4.GetStream()
                serverStream4.Write(data, 0, data.Length)
            End If

            If cbCamera5.Checked = True Then
                clientSocket5.Connect(TxtIP5.Text, 5678) 'This is the IP of the camera
                Dim serverStream5 As NetworkStream = clientSocket5.GetStream()
                serverStream5.Write(data, 0, data.Length)
            End If

        Catch ex As Exception

            MsgBox(ex.ToString)

        Finally

            clientSocket1.Close()
            clientSocket2.Close()
            clientSocket3.Close()
            clientSocket4.Close()
            clientSocket5.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Same as btnPreset1_Click, with the preset 2 frame.
    ''' </summary>
    Private Sub btnPreset2_Click(sender As Object, e As EventArgs) Handles btnPreset2.Click
        Dim CameraCount As Integer = CBCount.Text 'Number of cameras   
        Dim data = New Byte() {&H81, &H1, &H4, &H3F, &H2, &H2, &HFF} ' this is for preset 2

        Dim clientSocket1 As New System.Net.Sockets.TcpClient()
        Dim serverStream1 As NetworkStream
        Dim clientSocket2 As New System.Net.Sockets.TcpClient()
        Dim serverStream2 As NetworkStream
        Dim clientSocket3 As New System.Net.Sockets.TcpClient()
        Dim serverStream3 As NetworkStream
        Dim clientSocket4 As New System.Net.Sockets.TcpClient()
        Dim serverStream4 As NetworkStream
        Dim clientSocket5 As New System.Net.Sockets.TcpClient()

        Try

            If cbCamera1.Checked = True Then
                clientSocket1.Connect(TxtIP1.Text, 5678) 'This is the IP of the camera
                serverStream1 = clientSocket1.GetStream()
                serverStream1.Write(data, 0, data.Length)
            End If

            If cbCamera2.Checked = True Then
                clientSocket2.Connect(TxtIP2.Text, 5678) 'This is the IP of the camera
                serverStream2 = clientSocket2.GetStream()
                serverStream2.Write(data, 0, data.Length)
            End If

            If cbCamera3.Checked = True Then
                clientSocket3.Connect(TxtIP3.Text, 5678) 'This is the IP of the camera
                serverStream3 = clientSocket3.GetStream()
                serverStream3.Write(data, 0, data.Length)
            End If

            If cbCamera4.Checked = True Then
                clientSocket4.Connect(TxtIP4.Text, 5678) 'This is the IP of the camera
                serverStream4 = clientSocket4.GetStream()
                serverStream4.Write(data, 0, data.Length)
            End If

            If cbCamera5.Checked = True Then
                clientSocket5.Connect(TxtIP5.Text, 5678) 'This is the IP of the camera
                Dim serverStream5 As NetworkStream = clientSocket5.GetStream()
                serverStream5.Write(data, 0, data.Length)
            End If


        Catch ex As Exception

            MsgBox(ex.ToString)

        Finally

            clientSocket1.Close()
            clientSocket2.Close()
            clientSocket3.Close()
            clientSocket4.Close()
            clientSocket5.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Same as btnPreset1_Click, with the preset 3 frame.
    ''' </summary>
    Private Sub btnPreset3_Click(sender As Object, e As EventArgs) Handles btnPreset3.Click
        Dim CameraCount As Integer = CBCount.Text 'Number of cameras   
        Dim data = New Byte() {&H81, &H1, &H4, &H3F, &H2, &H3, &HFF} ' this is for preset 3

        Dim clientSocket1 As New System.Net.Sockets.TcpClient()
        Dim serverStream1 As NetworkStream
        Dim clientSocket2 As New System.Net.Sockets.TcpClient()
        Dim serverStream2 As NetworkStream
        Dim clientSocket3 As New System.Net.Sockets.TcpClient()
        Dim serverStream3 As NetworkStream
        Dim clientSocket4 As New System.Net.Sockets.TcpClient()
        Dim serverStream4 As NetworkStream
        Dim clientSocket5 As New System.Net.Sockets.TcpClient()

        Try

            If cbCamera1.Checked = True Then
                clientSocket1.Connect(TxtIP1.Text, 5678) 'This is the IP of the camera
                serverStream1 = clientSocket1.GetStream()
                serverStream1.Write(data, 0, data.Length)
            End If

            If cbCamera2.Checked = True Then
                clientSocket2.Connect(TxtIP2.Text, 5678) 'This is the IP of the camera
                serverStream2 = clientSocket2.GetStream()
                serverStream2.Write(data, 0, data.Length)
            End If

            If cbCamera3.Checked = True Then
                clientSocket3.Connect(TxtIP3.Text, 5678) 'This is the IP of the camera
                serverStream3 = clientSocket3.GetStream()
                serverStream3.Write(data, 0, data.Length)
            End If

            If cbCamera4.Checked = True Then
                clientSocket4.Connect(TxtIP4.Text, 5678) 'This is the IP of the camera
                serverStream4 = clientSocket4.GetStream()
                serverStream4.Write(data, 0, data.Length)
            End If

            If cbCamera5.Checked = True Then
                clientSocket5.Connect(TxtIP5.Text, 5678) 'This is the IP of the camera
                Dim serverStream5 As NetworkStream = clientSocket5.GetStream()
                serverStream5.Write(data, 0, data.Length)
            End If


        Catch ex As Exception

            MsgBox(ex.ToString)

        Finally

            clientSocket1.Close()
            clientSocket2.Close()
            clientSocket3.Close()
            clientSocket4.Close()
            clientSocket5.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Same as btnPreset1_Click, with the preset 4 frame.
    ''' </summary>
    Private Sub btnPreset4_Click(sender As Object, e As EventArgs) Handles btnPreset4.Click
        Dim CameraCount As Integer = CBCount.Text 'Number of cameras   
        Dim data = New Byte() {&H81, &H1, &H4, &H3F, &H2, &H4, &HFF} ' this is for preset 4

        Dim clientSocket1 As New System.Net.Sockets.TcpClient()
        Dim serverStream1 As NetworkStream
        Dim clientSocket2 As New System.Net.Sockets.TcpClient()
        Dim serverStream2 As NetworkStream
        Dim clientSocket3 As New System.Net.Sockets.TcpClient()
        Dim serverStream3 As NetworkStream
        Dim clientSocket4 As New System.Net.Sockets.TcpClient()
        Dim serverStream4 As NetworkStream
        Dim clientSocket5 As New System.Net.Sockets.TcpClient()

        Try

            If cbCamera1.Checked = True Then
                clientSocket1.Connect(TxtIP1.Text, 5678) 'This is the IP of the camera
                serverStream1 = clientSocket1.GetStream()
                serverStream1.Write(data, 0, data.Length)

            End If
            If cbCamera2.Checked = True Then
                clientSocket2.Connect(TxtIP2.Text, 5678) 'This is the IP of the camera
                serverStream2 = clientSocket2.GetStream()
                serverStream2.Write(data, 0, data.Length)

            End If
            If cbCamera3.Checked = True Then
                clientSocket3.Connect(TxtIP3.Text, 5678) 'This is the IP of the camera
                serverStream3 = clientSocket3.GetStream()
                serverStream3.Write(data, 0, data.Length)

            End If
            If cbCamera4.Checked = True Then
                clientSocket4.Connect(TxtIP4.Text, 5678) 'This is the IP of the camera
                serverStream4 = clientSocket4.GetStream()
                serverStream4.Write(data, 0, data.Length)

            End If
            If cbCamera5.Checked = True Then
                clientSocket5.Connect(TxtIP5.Text, 5678) 'This is the IP of the camera
                Dim serverStream5 As NetworkStream = clientSocket5.GetStream()
                serverStream5.Write(data, 0, data.Length)

            End If

        Catch ex As Exception

            MsgBox(ex.ToString)

        Finally

            clientSocket1.Close()
            clientSocket2.Close()
            clientSocket3.Close()
            clientSocket4.Close()
            clientSocket5.Close()

        End Try
    End Sub


End Class
