' Edits one customer's details on a form and saves them as key/value pairs in the PersonalData
' section of SyaData.ini in the application's startup folder, using the Win32 profile-string
' writer. The save button reads the text boxes, stores "***" for empty ones, derives a birthday or
' an age where one is missing, then shows StillCap2 and closes. The back button shows StillCap2
' and closes without writing. Editing any tracked box or selection label enables the save button,
' and hovering over controls puts a hint in the shared status label, which the URL and mail
' buttons also use for their messages.
Imports System.Runtime.InteropServices

Partial Public Class Syousai
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Single status-bar label written by every hover hint and by the URL and mail buttons; each
    ''' handler overwrites it, so only the latest message is shown.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Shows the customer image; the save disposes its bitmap before the form closes.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' With no CharSet given, strings are marshalled as ANSI, so Japanese text is written in the
    ''' system code page. The call creates the file if it does not exist, and its nonzero-on-success
    ''' return value is not checked by any caller here.
    ''' </summary>
    <DllImport("KERNEL32.DLL", EntryPoint:="WritePrivateProfileString")>
    Public Shared Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    End Function

    ''' <summary>
    ''' Writes every key one at a time, each call reopening the same file; a conversion that throws
    ''' partway leaves the keys already written in place and the form open.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim Sysdate As Date

        ' Round-tripping through the short date string drops the time of day, so the fallback
        ' birthday written later holds only the date.
        Sysdate = CDate(DateTime.Now.ToShortDateString())

        ' Written first on every save, whatever the field contents, so it is set even if a later
        ' conversion fails.
        WritePrivateProfileString("PersonalData", "G_Gotocode", "2", Application.StartupPath & "\" & "SyaData.ini")
        '性別
        Select Case TextBox4.Text
            ' Only codes 1 and 2 write Sex; any other text matches no case and writes nothing, so
            ' the value already in the file stays. The Integer argument reaches the String
            ' parameter as its text form.
            Case 1
                WritePrivateProfileString("PersonalData", "Sex", 1, Application.StartupPath & "\" & "SyaData.ini")
            Case 2
                WritePrivateProfileString("PersonalData", "Sex", 2, Application.StartupPath & "\" & "SyaData.ini")
        End Select
        '体系
        Select Case TextBox2.Text
            ' Same rule as Sex: codes 1 to 3 write Taikei, anything else leaves the stored value
            ' untouched.
            Case 1
                WritePrivateProfileString("PersonalData", "Taikei", 1, Application.StartupPath & "\" & "SyaData.ini")
            Case 2
                WritePrivateProfileString("PersonalData", "Taikei", 2, Application.StartupPath & "\" & "SyaData.ini")
            Case 3
                WritePrivateProfileString("PersonalData", "Taikei", 3, Application.StartupPath & "\" & "SyaData.ini")
        End Select
        '身長
        Select Case TextBox3.Text
            ' Codes 1 to 7 write Shincyou; other text leaves the stored value as it was.
            Case 1
                WritePrivateProfileString("PersonalData", "Shincyou", 1, Application.StartupPath & "\" & "SyaData.ini")
            Case 2
                WritePrivateProfileString("PersonalData", "Shincyou", 2, Application.StartupPath & "\" & "SyaData.ini")
            Case 3
                WritePrivateProfileString("PersonalData", "Shincyou", 3, Application.StartupPath & "\" & "SyaData.ini")
            Case 4
                WritePrivateProfileString("PersonalData", "Shincyou", 4, Application.StartupPath & "\" & "SyaData.ini")
            Case 5
                WritePrivateProfileString("PersonalData", "Shincyou", 5, Application.StartupPath & "\" & "SyaData.ini")
            Case 6
                WritePrivateProfileString("PersonalData", "Shincyou", 6, Application.StartupPath & "\" & "SyaData.ini")
            Case 7
                WritePrivateProfileString("PersonalData", "Shincyou", 7, Application.StartupPath & "\" & "SyaData.ini")
        End Select
        '----------
        '個人記入欄
        '----------
        '氏名NULLチェック
        If TextBox8.Text <> "" Then
            ' An empty box stores the placeholder "***" rather than an empty value; every
            ' free-text field below follows the same rule, so readers of the file must treat "***"
            ' as not entered.
            WritePrivateProfileString("PersonalData", "Name", TextBox8.Text, Application.StartupPath & "\" & "SyaData.ini") '氏名
        Else
            WritePrivateProfileString("PersonalData", "Name", "***", Application.StartupPath & "\" & "SyaData.ini")
        End If

        '氏名(ｶﾅ)NULLチェック
        If TextBox10.Text <> "" Then
            WritePrivateProfileString("PersonalData", "Kana", TextBox10.Text, Application.StartupPath & "\" & "SyaData.ini") '氏名(ｶﾅ)
        Else
            WritePrivateProfileString("PersonalData", "Kana", "***", Application.StartupPath & "\" & "SyaData.ini")
        End If

        '名前NULLチェック
        If TextBox9.Text <> "" Then
            WritePrivateProfileString("PersonalData", "Name_s", TextBox9.Text, Application.StartupPath & "\" & "SyaData.ini") '名前
        Else
            WritePrivateProfileString("PersonalData", "Name_s", "***", Application.StartupPath & "\" & "SyaData.ini")
        End If

        '名前(ｶﾅ)NULLチェック
        If TextBox11.Text <> "" Then
            WritePrivateProfileString("PersonalData", "Kana_s", TextBox11.Text, Application.StartupPath & "\" & "SyaData.ini") '名前(ｶﾅ)
        Else
            WritePrivateProfileString("PersonalData", "Kana_s", "***", Application.StartupPath & "\" & "SyaData.ini")
        End If

        '電話番号
        If TextBox12.Text <> "" Then
            WritePrivateProfileString("PersonalData", "Tel", TextBox12.Text, Application.StartupPath & "\" & "SyaData.ini")
        Else
            WritePrivateProfileString("PersonalData", "Tel", "***", Application.StartupPath & "\" & "SyaData.ini")
        End If

        '年齢と誕生日
        If TextBox13.Text <> "***" And TextBox15.Text <> "" Then
            ' Three cases: an age other than "***" with a birthday typed stores both as entered; a
            ' numeric age with no birthday derives the birthday; a non-numeric age with no
            ' birthday stores age 0 and today. A "***" age with a birthday typed matches no
            ' branch, so neither key is rewritten.
            WritePrivateProfileString("PersonalData", "Nenrei", TextBox13.Text, Application.StartupPath & "\" & "SyaData.ini")
            ' CDate parses the typed birthday with the current culture, and the resulting Date
            ' becomes text in that culture's format when passed to the String parameter.
            WritePrivateProfileString("PersonalData", "Birthday", CDate(TextBox15.Text), Application.StartupPath & "\" & "SyaData.ini")
        ElseIf IsNumeric(TextBox13.Text) And TextBox15.Text = "" Then
            WritePrivateProfileString("PersonalData", "Nenrei", TextBox13.Text, Application.StartupPath & "\" & "SyaData.ini")
            ' Derives January 1 of the current year minus the age: an age of 30 in year Y gives
            ' Y-30/01/01. The age text is written unchanged even though CInt rounds a decimal age
            ' before the subtraction.
            WritePrivateProfileString("PersonalData", "Birthday", CDate(CStr(Sysdate.Year - CInt(TextBox13.Text)) & "/01/01"), Application.StartupPath & "\" & "SyaData.ini")
        ElseIf Not IsNumeric(TextBox13.Text) And TextBox15.Text = "" Then
            ' A non-numeric age is replaced by 0 and the birthday by today's date, so both keys
            ' still hold a parseable value.
            WritePrivateProfileString("PersonalData", "Nenrei", 0, Application.StartupPath & "\" & "SyaData.ini")
            WritePrivateProfileString("PersonalData", "Birthday", Sysdate, Application.StartupPath & "\" & "SyaData.ini")
        End If


        '郵便番号
        If TextBox20.Text <> "" Then
            WritePrivateProfileString("PersonalData", "Yubin", TextBox20.Text, Application.StartupPath & "\" & "SyaData.ini")
        Else
            WritePrivateProfileString("PersonalData", "Yubin", "***", Application.StartupPath & "\" & "SyaData.ini")
        End If

        '都道府県
        If TextBox25.Text <> "" Then
            WritePrivateProfileString("PersonalData", "Todoufuken", TextBox25.Text, Application.StartupPath & "\" & "SyaData.ini")
        Else
            WritePrivateProfileString("PersonalData", "Todoufuken", "***", Application.StartupPath & "\" & "SyaData.ini")
        End If

        '市町村名
        If TextBox24.Text <> "" Then
            WritePrivateProfileString("PersonalData", "Shicyouson", TextBox24.Text, Application.StartupPath & "\" & "SyaData.ini")
        Else
            WritePrivateProfileString("PersonalData", "Shicyouson", "***", Application.StartupPath & "\" & "SyaData.ini")
        End If

        '町域名
        If TextBox23.Text <> "" Then
            WritePrivateProfileString("PersonalData", "Cyouiki", TextBox23.Text, Application.StartupPath & "\" & "SyaData.ini")
        Else
            WritePrivateProfileString("PersonalData", "Cyouiki", "***", Application.StartupPath & "\" & "SyaData.ini")
        End If

        '丁番地
        If TextBox22.Text <> "" Then
            WritePrivateProfileString("PersonalData", "Cyounai", TextBox22.Text, Application.StartupPath & "\" & "SyaData.ini")
        Else
            WritePrivateProfileString("PersonalData", "Cyounai", "***", Application.StartupPath & "\" & "SyaData.ini")
        End If


        '番地
        If TextBox21.Text <> "" Then
            WritePrivateProfileString("PersonalData", "Banchi", TextBox21.Text, Application.StartupPath & "\" & "SyaData.ini") '番地
        Else
            WritePrivateProfileString("PersonalData", "Banchi", "***", Application.StartupPath & "\" & "SyaData.ini")
        End If

        'URL欄
        If TextBox18.Text <> "" Then
            WritePrivateProfileString("PersonalData", "URL", TextBox18.Text, Application.StartupPath & "\" & "SyaData.ini")
        Else
            WritePrivateProfileString("PersonalData", "URL", "***", Application.StartupPath & "\" & "SyaData.ini")
        End If
        'email欄
        If TextBox19.Text <> "" Then
            WritePrivateProfileString("PersonalData", "Mail", TextBox19.Text, Application.StartupPath & "\" & "SyaData.ini")
        Else
            WritePrivateProfileString("PersonalData", "Mail", "***", Application.StartupPath & "\" & "SyaData.ini")
        End If

        '顧客の画像のファイル配置
        PictureBox1.Image?.Dispose()
        ' With the bitmap disposed by the line above (the ?. call skips that when no image is
        ' loaded), the reference is cleared so the control does not try to paint a disposed image.
        PictureBox1.Image = Nothing

        ' StillCap2 is shown before the form is closed, so that the program goes on running.
        My.Forms.StillCap2.Show()
        Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Back to the previous screen; nothing is saved. StillCap2 is shown first, as in the save.
        My.Forms.StillCap2.Show()
        Close()
    End Sub

    ''' <summary>
    ''' Hands the text to the shell through Process.Start, which opens it with the system's default
    ''' handler; any non-empty text is passed as typed.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If TextBox18.Text <> "" Then
            System.Diagnostics.Process.Start(TextBox18.Text)
        Else
            ' Only an empty box reaches this message; the status label is the sole feedback.
            ToolStripStatusLabel2.Text = "URLが確認できません。"
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If TextBox19.Text <> "" Then
            ' The mailto: prefix makes the shell open the default mail client with a new message
            ' addressed to the typed text.
            System.Diagnostics.Process.Start("mailto:" & TextBox19.Text)
        Else
            ToolStripStatusLabel2.Text = "メールアドレスが確認できません。"
        End If
    End Sub

    ''' <summary>
    ''' Hover handlers from here on only replace the status text with a hint for the control under
    ''' the pointer; none clears it, so the last hint stays until another handled control is
    ''' hovered. MouseMove fires repeatedly while the pointer moves, rewriting the same text each
    ''' time.
    ''' </summary>
    Private Sub Hensyu_F_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        ToolStripStatusLabel2.Text = "顧客情報を編集/保存する画面です。"
    End Sub
    Private Sub Button1_MouseMove(sender As Object, e As MouseEventArgs) Handles Button1.MouseMove
        ToolStripStatusLabel2.Text = "一つ前の画面へ戻ります。(このボタンで保存はされません)"
    End Sub
    Private Sub Button2_MouseMove(sender As Object, e As MouseEventArgs) Handles Button2.MouseMove
        ToolStripStatusLabel2.Text = "入力内容の登録/更新を行います。"
    End Sub
    ''' <summary>
    ''' Declared with EventArgs rather than MouseEventArgs, which the relaxed delegate rules of VB
    ''' accept for the MouseMove event.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As EventArgs) Handles PictureBox1.MouseMove
        ToolStripStatusLabel2.Text = "顧客のイメージ画像です。(ドラッグ&ドロップ=bmp/jpg/gif/png/tiff)"
    End Sub
    Private Sub GroupBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles GroupBox1.MouseMove
        ToolStripStatusLabel2.Text = "顧客の性別選択を行います。"
    End Sub
    Private Sub GroupBox2_MouseMove(sender As Object, e As MouseEventArgs) Handles GroupBox2.MouseMove
        ToolStripStatusLabel2.Text = "顧客の体型選択を行います。"
    End Sub
    Private Sub GroupBox3_MouseMove(sender As Object, e As MouseEventArgs) Handles GroupBox3.MouseMove
        ToolStripStatusLabel2.Text = "顧客の身長選択を行います。"
    End Sub
    Private Sub Button4_MouseMove(sender As Object, e As MouseEventArgs) Handles Button4.MouseMove
        ' Only sets a hint; nothing in this form reacts to Button4 otherwise.
        ToolStripStatusLabel2.Text = "誕生日の再入力が可能な時に表示されます。"
    End Sub

    Private Sub Label1_MouseMove(sender As Object, e As EventArgs) Handles Label1.MouseMove
        ToolStripStatusLabel2.Text = "選択された性別が表示されます。(保存される性別です。)"
    End Sub
    Private Sub TextBox8_MouseMove(sender As Object, e As EventArgs) Handles TextBox8.MouseMove
        ToolStripStatusLabel2.Text = "氏名入力欄です。(保存される氏名です。)"
    End Sub
    Private Sub TextBox9_MouseMove(sender As Object, e As MouseEventArgs) Handles TextBox9.MouseMove
        ToolStripStatusLabel2.Text = "名前入力欄です。(保存される名前です。)"
    End Sub
    Private Sub TextBox10_MouseMove(sender As Object, e As MouseEventArgs) Handles TextBox10.MouseMove
        ToolStripStatusLabel2.Text = "氏名のﾌﾘｶﾞﾅ(半角ｶﾅ)入力欄です。(保存される氏名(ｶﾅ)です。)"
    End Sub
    Private Sub TextBox11_MouseMove(sender As Object, e As MouseEventArgs) Handles TextBox11.MouseMove
        ToolStripStatusLabel2.Text = "名前のﾌﾘｶﾞﾅ(半角ｶﾅ)入力欄です。(保存される名前(ｶﾅ)です。)"
    End Sub
    Private Sub TextBox12_MouseMove(sender As Object, e As MouseEventArgs) Handles TextBox12.MouseMove
        ToolStripStatusLabel2.Text = "電話番号入力欄です。[固定/携帯](保存される電話番号です。)"
    End Sub

    Private Sub Label9_MouseMove(sender As Object, e As MouseEventArgs) Handles Label9.MouseMove
        ToolStripStatusLabel2.Text = "選択された体型が表示されます。(保存される体型です。)"
    End Sub
    Private Sub Label10_MouseMove(sender As Object, e As MouseEventArgs) Handles Label10.MouseMove
        ToolStripStatusLabel2.Text = "選択された身長が表示されます。(保存される身長です。)"
    End Sub
    Private Sub TextBox13_MouseMove(sender As Object, e As MouseEventArgs) Handles TextBox13.MouseMove
        ToolStripStatusLabel2.Text = "年齢入力欄です。(誕生日入力で自動計算されます。)"
    End Sub
    Private Sub TextBox14_MouseMove(sender As Object, e As MouseEventArgs) Handles TextBox14.MouseMove
        ToolStripStatusLabel2.Text = "和暦での誕生日入力欄です。(年齢を自動計算します。)"
    End Sub
    Private Sub TextBox15_MouseMove(sender As Object, e As MouseEventArgs) Handles TextBox15.MouseMove
        ToolStripStatusLabel2.Text = "西暦での誕生日入力欄です。(年齢を自動計算します。)"
    End Sub

    ''' <summary>
    ''' Any edit to a tracked box enables saving, and nothing here disables the button again, so it
    ''' stays enabled until the form closes. Setting Text from code, such as when values are loaded
    ''' into the boxes, also raises TextChanged and so also enables it.
    ''' </summary>
    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        Button2.Enabled = True
    End Sub
    Private Sub TextBox9_TextChanged(sender As Object, e As EventArgs) Handles TextBox9.TextChanged
        Button2.Enabled = True
    End Sub
    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        Button2.Enabled = True
    End Sub
    Private Sub TextBox11_TextChanged(sender As Object, e As EventArgs) Handles TextBox11.TextChanged
        Button2.Enabled = True
    End Sub
    Private Sub TextBox12_TextChanged(sender As Object, e As EventArgs) Handles TextBox12.TextChanged
        Button2.Enabled = True
    End Sub
    Private Sub TextBox13_TextChanged(sender As Object, e As EventArgs) Handles TextBox13.TextChanged
        Button2.Enabled = True
    End Sub
    Private Sub TextBox14_TextChanged(sender As Object, e As EventArgs) Handles TextBox14.TextChanged
        Button2.Enabled = True
    End Sub
    Private Sub TextBox15_TextChanged(sender As Object, e As EventArgs) Handles TextBox15.TextChanged
        Button2.Enabled = True
    End Sub
    ''' <summary>
    ''' These labels show the current sex, build and height selections, so changing a selection
    ''' changes their text and enables saving in the same way as typing in a box.
    ''' </summary>
    Private Sub Label1_TextChanged(sender As Object, e As EventArgs) Handles Label1.TextChanged
        Button2.Enabled = True
    End Sub
    Private Sub Label9_TextChanged(sender As Object, e As EventArgs) Handles Label9.TextChanged
        Button2.Enabled = True
    End Sub
    Private Sub Label10_TextChanged(sender As Object, e As EventArgs) Handles Label10.TextChanged
        Button2.Enabled = True
    End Sub

End Class
