Imports System.IO
Imports System.Windows.Forms
Imports Camera_On_and_Off
Imports Xunit

''' <summary>
''' Drives the shown PZTPower form as a user would: settingfile points at a temp file, buttons are
''' clicked with PerformClick and controls are found by name.
''' </summary>
Public Class PZTPowerTests

    Private Shared Function ShowForm(ParamArray addresses As String()) As PZTPower
        Dim form As New PZTPower()
        form.settingfile = Path.GetTempFileName()
        File.WriteAllLines(form.settingfile, addresses)
        form.Show()
        Return form
    End Function

    Private Shared Function Find(form As Form, name As String) As Control
        Return form.Controls.Find(name, True)(0)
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
    End Sub

End Class
