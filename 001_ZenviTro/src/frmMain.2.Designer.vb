Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents pbCabeceira As System.Windows.Forms.PictureBox
    Friend WithEvents pbConexion As System.Windows.Forms.PictureBox
#Region " Esquina con Maximizar "
    Friend WithEvents pbEsquinaEsquerda As System.Windows.Forms.PictureBox
    Friend WithEvents pbEsquinaDereita As System.Windows.Forms.PictureBox
    Friend WithEvents pbPe As System.Windows.Forms.PictureBox
    Friend WithEvents pbMaximizar As System.Windows.Forms.PictureBox
    Friend WithEvents pbMinimizar As System.Windows.Forms.PictureBox
    Friend WithEvents pbCerrar As System.Windows.Forms.PictureBox
#End Region
    Friend WithEvents pbEnviarSMS As System.Windows.Forms.PictureBox
    Friend WithEvents pbPreferencias As System.Windows.Forms.PictureBox
    Friend WithEvents pbContactos As System.Windows.Forms.PictureBox
    Friend WithEvents pbIntegracionWeb As System.Windows.Forms.PictureBox
    Friend WithEvents pbSalir As System.Windows.Forms.PictureBox
#Region " Dinamic "
    Friend WithEvents pbSMS As System.Windows.Forms.PictureBox
#End Region
    Friend WithEvents pnCredito As System.Windows.Forms.Panel
    Friend WithEvents pnFondoBlanco As System.Windows.Forms.Panel
    Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Friend WithEvents tpEnviarSMS As System.Windows.Forms.TabPage
    Friend WithEvents tpContactos As System.Windows.Forms.TabPage
    Friend WithEvents tpIntegracionWeb As System.Windows.Forms.TabPage
    Friend WithEvents tpPreferencias As System.Windows.Forms.TabPage
    Friend WithEvents gbListToSendGr As System.Windows.Forms.GroupBox
    Friend WithEvents buLoadListToSend As System.Windows.Forms.Button
    Friend WithEvents buAddListToSend As System.Windows.Forms.Button
    Friend WithEvents lvListToSend As ListViewDrawed
    Friend WithEvents gbAddressBookToSendGr As System.Windows.Forms.GroupBox
    Friend WithEvents buLoadBookToSend As System.Windows.Forms.Button
    Friend WithEvents buAddAddrToSend As System.Windows.Forms.Button
    Friend WithEvents lvBookToSend As ListViewDrawed
    Friend WithEvents txCaracteresToSend As System.Windows.Forms.TextBox
    Friend WithEvents lblCaracteresToSend As System.Windows.Forms.Label
    Friend WithEvents txTextToSend As System.Windows.Forms.TextBox
    Friend WithEvents lblTextoToSend As System.Windows.Forms.Label
    Friend WithEvents lblDestinatariosToSend As System.Windows.Forms.Label
    Friend WithEvents txRemiteToSend As System.Windows.Forms.TextBox
    Friend WithEvents lblRemiteToSend As System.Windows.Forms.Label
    Friend WithEvents buSend As System.Windows.Forms.Button
    Friend WithEvents buLoadBookOutlookAsistente As System.Windows.Forms.Button
    Friend WithEvents buLoadBookExcelAsistente As System.Windows.Forms.Button
    Friend WithEvents gbBook As System.Windows.Forms.GroupBox
    Friend WithEvents txNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblNumeroContacto As System.Windows.Forms.Label
    Friend WithEvents txName As System.Windows.Forms.TextBox
    Friend WithEvents lblNameContacto As System.Windows.Forms.Label

#Region " Toolbar Contactos "
    Friend WithEvents buLastBook As System.Windows.Forms.Button
    Friend WithEvents buNextBook As System.Windows.Forms.Button

#End Region

End Class
