''' <summary>
''' Shows an about dialog with RTF text from resources, the product name with its version, and the
''' company name. The accept button closes it with OK. The link label starts a process on its own
''' text.
''' </summary>
Public Class frmAcercaDe

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.RichTextBox1.Rtf = My.Resources.AcercaDe
    End Sub

    Private Sub buAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buAccept.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmAcercaDe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lblVersion.Text = My.Application.Info.ProductName & String.Format(" {0}", My.Application.Info.Version.ToString)
        Me.lblCompany.Text = My.Application.Info.CompanyName
        Me.RichTextBox1.Rtf = My.Resources.AcercaDe
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim oP As Process = New Process
        ' The label's text is used directly as the file to start, so the shell opens it with its
        ' default handler.
        oP.StartInfo.FileName = sender.text
        oP.StartInfo.WindowStyle = ProcessWindowStyle.Normal
        oP.Start()
        oP.Dispose()
    End Sub
End Class
