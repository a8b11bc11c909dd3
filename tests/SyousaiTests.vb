''' <summary>
''' Tests build the Syousai form the way program start does, by invoking the application's main-form
''' creation through reflection, then type into its boxes, click its buttons and check what lands in
''' SyaData.ini. The constructor and Dispose delete that file, so each test begins without it.
''' StillCap2WasOpen is captured by a FormClosed handler that StartForm adds, because the program
''' keeps running past Syousai only if StillCap2 is open at that moment. Save wraps the fill, click
''' and reading of the ini that most save tests share.
''' </summary>
Public Class SyousaiTests
    Implements IDisposable

    Private ReadOnly IniPath As String = Path.Combine(Application.StartupPath, "SyaData.ini")
    Private StillCap2WasOpen As Boolean

    Public Sub New()
        File.Delete(IniPath)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Save and Back show the StillCap2 kept in My.Forms, so closing it here keeps one test's
        ' window out of the next.
        SyaData.My.MyProject.Forms.StillCap2.Close()
        File.Delete(IniPath)
    End Sub

    ''' <summary>The main form as the program's start creates it, shown.</summary>
    Private Function StartForm() As Syousai
        Dim app As New SyaData.My.MyApplication()
        Dim base = GetType(ApplicationServices.WindowsFormsApplicationBase)
        ' OnCreateMainForm and MainForm are not public on WindowsFormsApplicationBase, so
        ' reflection reaches them to get the same form instance that start would show.
        base.GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Dim form = CType(base.GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app), Syousai)
        ' The program goes on running after Syousai closes only when another form is open by then.
        AddHandler form.FormClosed, Sub() StillCap2WasOpen = SyaData.My.MyProject.Forms.StillCap2.Visible
        form.Show()
        Return form
    End Function

    ''' <summary>Types the name (an edit enables saving), fills the rest, clicks save and returns the keys of SyaData.ini.</summary>
    Private Function Save(fill As Action(Of Syousai)) As Dictionary(Of String, String)
        Dim form = StartForm()
        form.TextBox8.Text = "山田"
        fill(form)
        form.Button2.PerformClick()
        ' A successful save must both dispose Syousai and leave StillCap2 showing.
        Assert.True(form.IsDisposed)
        Assert.True(StillCap2WasOpen)
        ' Lines without "=" are dropped, and a value is the text between the first and any second
        ' "=", so a duplicate key would make ToDictionary throw.
        Return File.ReadAllLines(IniPath).Where(Function(l) l.Contains("=")).ToDictionary(Function(l) l.Split("="c)(0), Function(l) l.Split("="c)(1))
    End Function

    <Fact>
    Public Sub StartShowsSaveDisabledAndNoAge()
        Dim form = StartForm()
        Assert.False(form.Button2.Enabled)
        Assert.Equal("***", form.TextBox13.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub SaveWritesEveryFieldAndShowsStillCap2()
        Dim ini = Save(Sub(f)
                           f.TextBox4.Text = "2" : f.TextBox2.Text = "3" : f.TextBox3.Text = "7"
                           f.TextBox9.Text = "太郎" : f.TextBox11.Text = "ﾀﾛｳ"
                           f.TextBox13.Text = "30" : f.TextBox15.Text = "1996/05/03"
                           f.TextBox20.Text = "100-0001" : f.TextBox25.Text = "東京都" : f.TextBox21.Text = "1-2"
                           f.TextBox18.Text = "https://example.com/" : f.TextBox19.Text = "taro@example.com"
                           f.PictureBox1.Image = Nothing
                       End Sub)
        Assert.Equal("2", ini("G_Gotocode"))
        Assert.Equal({"2", "3", "7"}, {ini("Sex"), ini("Taikei"), ini("Shincyou")})
        Assert.Equal({"山田", "太郎", "***", "ﾀﾛｳ", "***"}, {ini("Name"), ini("Name_s"), ini("Kana"), ini("Kana_s"), ini("Tel")})
        ' The expected birthday goes through CDate and CStr, so it matches in whatever date format
        ' the current culture uses.
        Assert.Equal({"30", CStr(CDate("1996/05/03"))}, {ini("Nenrei"), ini("Birthday")})
        Assert.Equal({"100-0001", "東京都", "***", "***", "***", "1-2"}, {ini("Yubin"), ini("Todoufuken"), ini("Shicyouson"), ini("Cyouiki"), ini("Cyounai"), ini("Banchi")})
        Assert.Equal({"https://example.com/", "taro@example.com"}, {ini("URL"), ini("Mail")})
        Assert.True(SyaData.My.MyProject.Forms.StillCap2.Visible)
    End Sub

    <Fact>
    Public Sub SaveWritesAgeAndBirthdayByTheirBranches()
        Dim ageOnly = Save(Sub(f) f.TextBox13.Text = "30")
        ' An age alone yields a birthday of January 1 that many years before the current year,
        ' here 30.
        Assert.Equal({"30", CStr(New Date(Today.Year - 30, 1, 1))}, {ageOnly("Nenrei"), ageOnly("Birthday")})
        ' This save writes over the ini left by the age-only save, and "***" counts as no age:
        ' Nenrei 0 and Birthday today.
        Dim neither = Save(Sub(f) f.TextBox13.Text = "***")
        Assert.Equal({"0", CStr(Today)}, {neither("Nenrei"), neither("Birthday")})
        ' Deleting before each later save keeps earlier keys from passing the check.
        File.Delete(IniPath)
        Dim emptyAge = Save(Sub(f) f.TextBox13.Text = "")
        Assert.Equal({"0", CStr(Today)}, {emptyAge("Nenrei"), emptyAge("Birthday")})
        File.Delete(IniPath)
        Dim birthdayOnly = Save(Sub(f) f.TextBox15.Text = "1996/05/03")
        ' A birthday with no age writes neither key, which the fresh file makes visible.
        Assert.False(birthdayOnly.ContainsKey("Nenrei") OrElse birthdayOnly.ContainsKey("Birthday"))
    End Sub

    <Fact>
    Public Sub SaveLeavesACodeOutOfRangeAsItWas()
        Assert.Equal("2", Save(Sub(f) f.TextBox4.Text = "2")("Sex"))
        ' The ini from the first save is kept, so the out-of-range "3" leaves Sex at the earlier
        ' "2".
        Assert.Equal("2", Save(Sub(f) f.TextBox4.Text = "3")("Sex"))
    End Sub

    <Fact>
    Public Sub BackClosesWithoutSavingAndShowsStillCap2()
        Dim form = StartForm()
        form.Button1.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.True(StillCap2WasOpen)
        Assert.False(File.Exists(IniPath))
    End Sub

    <Fact>
    Public Sub WebPageAndMailWithEmptyFieldsSayWhy()
        Dim form = StartForm()
        form.Button5.PerformClick()
        Assert.Equal("URLが確認できません。", form.ToolStripStatusLabel2.Text)
        form.Button3.PerformClick()
        Assert.Equal("メールアドレスが確認できません。", form.ToolStripStatusLabel2.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub MouseMoveShowsTheHint()
        Dim form = StartForm()
        ' OnMouseMove is protected, so reflection raises MouseMove without a real mouse.
        Dim onMouseMove = GetType(Control).GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance)
        onMouseMove.Invoke(form, {New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0)})
        Assert.Equal("顧客情報を編集/保存する画面です。", form.ToolStripStatusLabel2.Text)
        onMouseMove.Invoke(form.PictureBox1, {New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0)})
        Assert.StartsWith("顧客のイメージ画像です。", form.ToolStripStatusLabel2.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub AnEditEnablesSaving()
        Dim form = StartForm()
        form.TextBox9.Text = "太郎"
        Assert.True(form.Button2.Enabled)
        form.Close()
    End Sub

End Class
