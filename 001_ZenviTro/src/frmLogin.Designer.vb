<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits ZenviTro.frmGeneric

    'Reemprazar Dispose para limpar a lista de compoñentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido polo Deseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: o seguinte procedemento é necesario polo Deseñador de Windows Forms
    'Pódese modificar usando o Deseñador de Windows Forms.  
    'Non o modifique coa editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.chkRemember = New System.Windows.Forms.CheckBox
        Me.buCancel = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.buOK = New System.Windows.Forms.Button
        Me.txPass = New System.Windows.Forms.TextBox
        Me.chkAutoConnect = New System.Windows.Forms.CheckBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.cbIdioma = New System.Windows.Forms.ComboBox
        Me.chkVerifyNewVerion = New System.Windows.Forms.CheckBox
        Me.cbUsers = New System.Windows.Forms.ComboBox
        Me.chkSaveData = New System.Windows.Forms.CheckBox
        Me.gbChecks = New System.Windows.Forms.Panel
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.pnFondoBlanco.SuspendLayout()
        Me.pnParentContainer.SuspendLayout()
        CType(Me.pbMaximizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMinimizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCerrar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEsquinaDereita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEsquinaEsquerda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCabeceira, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbChecks.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnFondoBlanco
        '
        Me.pnFondoBlanco.Controls.Add(Me.chkSaveData)
        Me.pnFondoBlanco.Controls.Add(Me.cbUsers)
        Me.pnFondoBlanco.Controls.Add(Me.Label24)
        Me.pnFondoBlanco.Controls.Add(Me.cbIdioma)
        Me.pnFondoBlanco.Controls.Add(Me.buCancel)
        Me.pnFondoBlanco.Controls.Add(Me.Label2)
        Me.pnFondoBlanco.Controls.Add(Me.Label1)
        Me.pnFondoBlanco.Controls.Add(Me.buOK)
        Me.pnFondoBlanco.Controls.Add(Me.txPass)
        Me.pnFondoBlanco.Controls.Add(Me.gbChecks)
        Me.HelpProvider1.SetShowHelp(Me.pnFondoBlanco, CType(resources.GetObject("pnFondoBlanco.ShowHelp"), Boolean))
        resources.ApplyResources(Me.pnFondoBlanco, "pnFondoBlanco")
        '
        'pnParentContainer
        '
        Me.HelpProvider1.SetShowHelp(Me.pnParentContainer, CType(resources.GetObject("pnParentContainer.ShowHelp"), Boolean))
        resources.ApplyResources(Me.pnParentContainer, "pnParentContainer")
        '
        'lblTitulo
        '
        resources.ApplyResources(Me.lblTitulo, "lblTitulo")
        Me.HelpProvider1.SetShowHelp(Me.lblTitulo, CType(resources.GetObject("lblTitulo.ShowHelp"), Boolean))
        '
        'pbMaximizar
        '
        resources.ApplyResources(Me.pbMaximizar, "pbMaximizar")
        Me.HelpProvider1.SetShowHelp(Me.pbMaximizar, CType(resources.GetObject("pbMaximizar.ShowHelp"), Boolean))
        '
        'pbMinimizar
        '
        resources.ApplyResources(Me.pbMinimizar, "pbMinimizar")
        Me.HelpProvider1.SetShowHelp(Me.pbMinimizar, CType(resources.GetObject("pbMinimizar.ShowHelp"), Boolean))
        '
        'pbCerrar
        '
        resources.ApplyResources(Me.pbCerrar, "pbCerrar")
        Me.HelpProvider1.SetShowHelp(Me.pbCerrar, CType(resources.GetObject("pbCerrar.ShowHelp"), Boolean))
        '
        'pbPe
        '
        resources.ApplyResources(Me.pbPe, "pbPe")
        Me.HelpProvider1.SetShowHelp(Me.pbPe, CType(resources.GetObject("pbPe.ShowHelp"), Boolean))
        '
        'pbEsquinaDereita
        '
        resources.ApplyResources(Me.pbEsquinaDereita, "pbEsquinaDereita")
        Me.HelpProvider1.SetShowHelp(Me.pbEsquinaDereita, CType(resources.GetObject("pbEsquinaDereita.ShowHelp"), Boolean))
        '
        'pbEsquinaEsquerda
        '
        Me.HelpProvider1.SetShowHelp(Me.pbEsquinaEsquerda, CType(resources.GetObject("pbEsquinaEsquerda.ShowHelp"), Boolean))
        resources.ApplyResources(Me.pbEsquinaEsquerda, "pbEsquinaEsquerda")
        '
        'pbCabeceira
        '
        Me.HelpProvider1.SetShowHelp(Me.pbCabeceira, CType(resources.GetObject("pbCabeceira.ShowHelp"), Boolean))
        resources.ApplyResources(Me.pbCabeceira, "pbCabeceira")
        '
        'chkRemember
        '
        resources.ApplyResources(Me.chkRemember, "chkRemember")
        Me.chkRemember.BackColor = System.Drawing.Color.Transparent
        Me.HelpProvider1.SetHelpKeyword(Me.chkRemember, resources.GetString("chkRemember.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.chkRemember, CType(resources.GetObject("chkRemember.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.chkRemember.Name = "chkRemember"
        Me.HelpProvider1.SetShowHelp(Me.chkRemember, CType(resources.GetObject("chkRemember.ShowHelp"), Boolean))
        Me.chkRemember.UseVisualStyleBackColor = False
        '
        'buCancel
        '
        Me.buCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.buCancel, "buCancel")
        Me.HelpProvider1.SetHelpKeyword(Me.buCancel, resources.GetString("buCancel.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buCancel, CType(resources.GetObject("buCancel.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buCancel.Name = "buCancel"
        Me.HelpProvider1.SetShowHelp(Me.buCancel, CType(resources.GetObject("buCancel.ShowHelp"), Boolean))
        Me.buCancel.UseVisualStyleBackColor = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'buOK
        '
        Me.buOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        resources.ApplyResources(Me.buOK, "buOK")
        Me.HelpProvider1.SetHelpKeyword(Me.buOK, resources.GetString("buOK.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buOK, CType(resources.GetObject("buOK.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buOK.Name = "buOK"
        Me.HelpProvider1.SetShowHelp(Me.buOK, CType(resources.GetObject("buOK.ShowHelp"), Boolean))
        Me.buOK.UseVisualStyleBackColor = False
        '
        'txPass
        '
        Me.txPass.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.HelpProvider1.SetHelpKeyword(Me.txPass, resources.GetString("txPass.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txPass, CType(resources.GetObject("txPass.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.txPass, "txPass")
        Me.txPass.Name = "txPass"
        Me.HelpProvider1.SetShowHelp(Me.txPass, CType(resources.GetObject("txPass.ShowHelp"), Boolean))
        '
        'chkAutoConnect
        '
        resources.ApplyResources(Me.chkAutoConnect, "chkAutoConnect")
        Me.chkAutoConnect.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoConnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.chkAutoConnect, resources.GetString("chkAutoConnect.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.chkAutoConnect, CType(resources.GetObject("chkAutoConnect.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.chkAutoConnect.Name = "chkAutoConnect"
        Me.HelpProvider1.SetShowHelp(Me.chkAutoConnect, CType(resources.GetObject("chkAutoConnect.ShowHelp"), Boolean))
        Me.chkAutoConnect.UseVisualStyleBackColor = False
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        '
        'cbIdioma
        '
        Me.cbIdioma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbIdioma.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cbIdioma, resources.GetString("cbIdioma.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbIdioma, CType(resources.GetObject("cbIdioma.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.cbIdioma.Items.AddRange(New Object() {resources.GetString("cbIdioma.Items"), resources.GetString("cbIdioma.Items1")})
        resources.ApplyResources(Me.cbIdioma, "cbIdioma")
        Me.cbIdioma.Name = "cbIdioma"
        Me.HelpProvider1.SetShowHelp(Me.cbIdioma, CType(resources.GetObject("cbIdioma.ShowHelp"), Boolean))
        '
        'chkVerifyNewVerion
        '
        resources.ApplyResources(Me.chkVerifyNewVerion, "chkVerifyNewVerion")
        Me.chkVerifyNewVerion.BackColor = System.Drawing.Color.Transparent
        Me.chkVerifyNewVerion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.chkVerifyNewVerion, resources.GetString("chkVerifyNewVerion.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.chkVerifyNewVerion, CType(resources.GetObject("chkVerifyNewVerion.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.chkVerifyNewVerion.Name = "chkVerifyNewVerion"
        Me.HelpProvider1.SetShowHelp(Me.chkVerifyNewVerion, CType(resources.GetObject("chkVerifyNewVerion.ShowHelp"), Boolean))
        Me.chkVerifyNewVerion.UseVisualStyleBackColor = False
        '
        'cbUsers
        '
        Me.cbUsers.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cbUsers, resources.GetString("cbUsers.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.cbUsers, CType(resources.GetObject("cbUsers.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.cbUsers.Items.AddRange(New Object() {resources.GetString("cbUsers.Items")})
        resources.ApplyResources(Me.cbUsers, "cbUsers")
        Me.cbUsers.Name = "cbUsers"
        Me.HelpProvider1.SetShowHelp(Me.cbUsers, CType(resources.GetObject("cbUsers.ShowHelp"), Boolean))
        '
        'chkSaveData
        '
        resources.ApplyResources(Me.chkSaveData, "chkSaveData")
        Me.chkSaveData.BackColor = System.Drawing.Color.Transparent
        Me.chkSaveData.Checked = True
        Me.chkSaveData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HelpProvider1.SetHelpKeyword(Me.chkSaveData, resources.GetString("chkSaveData.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.chkSaveData, CType(resources.GetObject("chkSaveData.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.chkSaveData.Name = "chkSaveData"
        Me.HelpProvider1.SetShowHelp(Me.chkSaveData, CType(resources.GetObject("chkSaveData.ShowHelp"), Boolean))
        Me.chkSaveData.UseVisualStyleBackColor = False
        '
        'gbChecks
        '
        Me.gbChecks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gbChecks.Controls.Add(Me.chkRemember)
        Me.gbChecks.Controls.Add(Me.chkAutoConnect)
        Me.gbChecks.Controls.Add(Me.chkVerifyNewVerion)
        Me.HelpProvider1.SetHelpKeyword(Me.gbChecks, resources.GetString("gbChecks.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.gbChecks, CType(resources.GetObject("gbChecks.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.gbChecks, "gbChecks")
        Me.gbChecks.Name = "gbChecks"
        Me.HelpProvider1.SetShowHelp(Me.gbChecks, CType(resources.GetObject("gbChecks.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'frmLogin
        '
        Me.AcceptButton = Me.buOK
        Me.AllowResize = False
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.buCancel
        Me.ControlBox = False
        Me.HelpProvider1.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.Name = "frmLogin"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = True
        Me.pnFondoBlanco.ResumeLayout(False)
        Me.pnFondoBlanco.PerformLayout()
        Me.pnParentContainer.ResumeLayout(False)
        Me.pnParentContainer.PerformLayout()
        CType(Me.pbMaximizar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMinimizar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCerrar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEsquinaDereita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEsquinaEsquerda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCabeceira, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbChecks.ResumeLayout(False)
        Me.gbChecks.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkRemember As System.Windows.Forms.CheckBox
    Friend WithEvents buCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents buOK As System.Windows.Forms.Button
    Friend WithEvents txPass As System.Windows.Forms.TextBox
    Friend WithEvents chkAutoConnect As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cbIdioma As System.Windows.Forms.ComboBox
    Friend WithEvents chkVerifyNewVerion As System.Windows.Forms.CheckBox
    Friend WithEvents cbUsers As System.Windows.Forms.ComboBox
    Friend WithEvents chkSaveData As System.Windows.Forms.CheckBox
    Friend WithEvents gbChecks As System.Windows.Forms.Panel
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
