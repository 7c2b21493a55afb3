''' <summary>
''' The preview window. BulkPicMePreview puts the transformed picture into PicPreview and sizes it
''' to the picture; the window scrolls when the picture is larger than it.
''' </summary>
Public Class frm_PicPreview
    Inherits System.Windows.Forms.Form

    Friend WithEvents PicPreview As System.Windows.Forms.PictureBox

    Public Sub New()
        Me.PicPreview = New System.Windows.Forms.PictureBox()
        Me.PicPreview.Location = New System.Drawing.Point(0, 0)
        Me.PicPreview.Name = "PicPreview"
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.PicPreview)
        Me.Name = "frm_PicPreview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BulkPicMe preview"
    End Sub

End Class
