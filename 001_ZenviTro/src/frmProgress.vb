''' <summary>
''' Small window that shows the progress of a long task (the export of SMS): a text and a bar.
''' </summary>
Public Class frmProgress
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents prbProgress As System.Windows.Forms.ProgressBar

    Public Sub New(ByVal strText As String, ByVal iMaximum As Integer)
        lblProgress = New Label With {.Text = strText, .Location = New Point(12, 12), .Size = New Size(360, 20)}
        prbProgress = New ProgressBar With {.Maximum = iMaximum, .Location = New Point(12, 40), .Size = New Size(360, 23)}
        Me.ClientSize = New Size(384, 76)
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ControlBox = False
        Me.Text = strText
        Me.Controls.AddRange(New Control() {lblProgress, prbProgress})
    End Sub

End Class
