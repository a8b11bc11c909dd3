''' <summary>
''' The screen that Syousai moves on to after a save. Nothing more of it is known, so it is a plain
''' form with a title.
''' </summary>
Public Class StillCap2
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "StillCap2"
    End Sub
End Class
