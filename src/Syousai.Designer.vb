<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Syousai

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '性別・体型・身長
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox1.Size = New System.Drawing.Size(150, 52)
        Me.GroupBox1.Text = "性別"
        Me.TextBox4.Location = New System.Drawing.Point(10, 20)
        Me.TextBox4.Size = New System.Drawing.Size(30, 19)
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(46, 20)
        Me.Label1.Size = New System.Drawing.Size(94, 19)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Location = New System.Drawing.Point(170, 8)
        Me.GroupBox2.Size = New System.Drawing.Size(150, 52)
        Me.GroupBox2.Text = "体型"
        Me.TextBox2.Location = New System.Drawing.Point(10, 20)
        Me.TextBox2.Size = New System.Drawing.Size(30, 19)
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(46, 20)
        Me.Label9.Size = New System.Drawing.Size(94, 19)
        Me.GroupBox3.Controls.Add(Me.TextBox3)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Location = New System.Drawing.Point(328, 8)
        Me.GroupBox3.Size = New System.Drawing.Size(150, 52)
        Me.GroupBox3.Text = "身長"
        Me.TextBox3.Location = New System.Drawing.Point(10, 20)
        Me.TextBox3.Size = New System.Drawing.Size(30, 19)
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(46, 20)
        Me.Label10.Size = New System.Drawing.Size(94, 19)
        '個人記入欄
        Me.Label2.Location = New System.Drawing.Point(12, 75)
        Me.Label2.Text = "氏名"
        Me.TextBox8.Location = New System.Drawing.Point(112, 72)
        Me.TextBox8.Size = New System.Drawing.Size(150, 19)
        Me.Label3.Location = New System.Drawing.Point(280, 75)
        Me.Label3.Text = "名前"
        Me.TextBox9.Location = New System.Drawing.Point(380, 72)
        Me.TextBox9.Size = New System.Drawing.Size(130, 19)
        Me.Label4.Location = New System.Drawing.Point(12, 103)
        Me.Label4.Text = "氏名(ｶﾅ)"
        Me.TextBox10.Location = New System.Drawing.Point(112, 100)
        Me.TextBox10.Size = New System.Drawing.Size(150, 19)
        Me.Label5.Location = New System.Drawing.Point(280, 103)
        Me.Label5.Text = "名前(ｶﾅ)"
        Me.TextBox11.Location = New System.Drawing.Point(380, 100)
        Me.TextBox11.Size = New System.Drawing.Size(130, 19)
        Me.Label6.Location = New System.Drawing.Point(12, 131)
        Me.Label6.Text = "電話番号"
        Me.TextBox12.Location = New System.Drawing.Point(112, 128)
        Me.TextBox12.Size = New System.Drawing.Size(150, 19)
        Me.Label7.Location = New System.Drawing.Point(280, 131)
        Me.Label7.Text = "年齢"
        Me.TextBox13.Location = New System.Drawing.Point(380, 128)
        Me.TextBox13.Size = New System.Drawing.Size(130, 19)
        Me.TextBox13.Text = "***"
        Me.Label8.Location = New System.Drawing.Point(12, 159)
        Me.Label8.Text = "誕生日(和暦)"
        Me.TextBox14.Location = New System.Drawing.Point(112, 156)
        Me.TextBox14.Size = New System.Drawing.Size(150, 19)
        Me.Label11.Location = New System.Drawing.Point(280, 159)
        Me.Label11.Text = "誕生日(西暦)"
        Me.TextBox15.Location = New System.Drawing.Point(380, 156)
        Me.TextBox15.Size = New System.Drawing.Size(130, 19)
        Me.Button4.Location = New System.Drawing.Point(516, 154)
        Me.Button4.Size = New System.Drawing.Size(50, 23)
        Me.Button4.Text = "再入力"
        Me.Label12.Location = New System.Drawing.Point(12, 187)
        Me.Label12.Text = "郵便番号"
        Me.TextBox20.Location = New System.Drawing.Point(112, 184)
        Me.TextBox20.Size = New System.Drawing.Size(150, 19)
        Me.Label13.Location = New System.Drawing.Point(280, 187)
        Me.Label13.Text = "都道府県"
        Me.TextBox25.Location = New System.Drawing.Point(380, 184)
        Me.TextBox25.Size = New System.Drawing.Size(130, 19)
        Me.Label14.Location = New System.Drawing.Point(12, 215)
        Me.Label14.Text = "市町村名"
        Me.TextBox24.Location = New System.Drawing.Point(112, 212)
        Me.TextBox24.Size = New System.Drawing.Size(150, 19)
        Me.Label15.Location = New System.Drawing.Point(280, 215)
        Me.Label15.Text = "町域名"
        Me.TextBox23.Location = New System.Drawing.Point(380, 212)
        Me.TextBox23.Size = New System.Drawing.Size(130, 19)
        Me.Label16.Location = New System.Drawing.Point(12, 243)
        Me.Label16.Text = "丁番地"
        Me.TextBox22.Location = New System.Drawing.Point(112, 240)
        Me.TextBox22.Size = New System.Drawing.Size(150, 19)
        Me.Label17.Location = New System.Drawing.Point(280, 243)
        Me.Label17.Text = "番地"
        Me.TextBox21.Location = New System.Drawing.Point(380, 240)
        Me.TextBox21.Size = New System.Drawing.Size(130, 19)
        Me.Label18.Location = New System.Drawing.Point(12, 271)
        Me.Label18.Text = "URL"
        Me.TextBox18.Location = New System.Drawing.Point(112, 268)
        Me.TextBox18.Size = New System.Drawing.Size(398, 19)
        Me.Button5.Location = New System.Drawing.Point(516, 266)
        Me.Button5.Size = New System.Drawing.Size(50, 23)
        Me.Button5.Text = "開く"
        Me.Label19.Location = New System.Drawing.Point(12, 299)
        Me.Label19.Text = "email"
        Me.TextBox19.Location = New System.Drawing.Point(112, 296)
        Me.TextBox19.Size = New System.Drawing.Size(398, 19)
        Me.Button3.Location = New System.Drawing.Point(516, 294)
        Me.Button3.Size = New System.Drawing.Size(50, 23)
        Me.Button3.Text = "送信"
        '顧客の画像(空の画像で始まる)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = New System.Drawing.Bitmap(128, 150)
        Me.PictureBox1.Location = New System.Drawing.Point(572, 8)
        Me.PictureBox1.Size = New System.Drawing.Size(128, 150)
        '戻る・登録 (登録は編集されるまで使えない)
        Me.Button1.Location = New System.Drawing.Point(480, 336)
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Text = "戻る"
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(590, 336)
        Me.Button2.Size = New System.Drawing.Size(100, 30)
        Me.Button2.Text = "登録"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2})
        '
        'Syousai
        '
        Me.ClientSize = New System.Drawing.Size(712, 400)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox1, Me.GroupBox2, Me.GroupBox3,
            Me.Label2, Me.TextBox8, Me.Label3, Me.TextBox9, Me.Label4, Me.TextBox10, Me.Label5, Me.TextBox11,
            Me.Label6, Me.TextBox12, Me.Label7, Me.TextBox13, Me.Label8, Me.TextBox14, Me.Label11, Me.TextBox15, Me.Button4,
            Me.Label12, Me.TextBox20, Me.Label13, Me.TextBox25, Me.Label14, Me.TextBox24, Me.Label15, Me.TextBox23,
            Me.Label16, Me.TextBox22, Me.Label17, Me.TextBox21, Me.Label18, Me.TextBox18, Me.Button5,
            Me.Label19, Me.TextBox19, Me.Button3, Me.PictureBox1, Me.Button1, Me.Button2, Me.StatusStrip1})
        Me.Text = "顧客情報"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
