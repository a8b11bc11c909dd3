Public Class SyousaiTests

    ''' <summary>The main form as the program's start creates it.</summary>
    Private Shared Function StartForm() As Syousai
        Dim app As New SyaData.My.MyApplication()
        GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Dim form = CType(GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app), Syousai)
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub StartShowsSaveDisabledAndNoAge()
        Dim form = StartForm()
        Assert.False(form.Button2.Enabled)
        Assert.Equal("***", form.TextBox13.Text)
        form.Close()
    End Sub

End Class
