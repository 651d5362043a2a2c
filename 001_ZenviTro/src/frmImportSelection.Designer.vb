<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportSelection
    Inherits ZenviTro.frmGeneric

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportSelection))
        Me.buAccept = New System.Windows.Forms.Button
        Me.buCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lvContacts = New ZenviTro.ListViewDrawed
        Me.buSelectAll = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.buUnselect = New System.Windows.Forms.Button
        Me.buInvertSelection = New System.Windows.Forms.Button
        Me.pnFondoBlanco.SuspendLayout()
        Me.pnParentContainer.SuspendLayout()
        CType(Me.pbMaximizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMinimizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCerrar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEsquinaDereita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEsquinaEsquerda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCabeceira, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnFondoBlanco
        '
        Me.pnFondoBlanco.AccessibleDescription = Nothing
        Me.pnFondoBlanco.AccessibleName = Nothing
        resources.ApplyResources(Me.pnFondoBlanco, "pnFondoBlanco")
        Me.pnFondoBlanco.BackgroundImage = Nothing
        Me.pnFondoBlanco.Controls.Add(Me.buInvertSelection)
        Me.pnFondoBlanco.Controls.Add(Me.buUnselect)
        Me.pnFondoBlanco.Controls.Add(Me.buSelectAll)
        Me.pnFondoBlanco.Controls.Add(Me.lvContacts)
        Me.pnFondoBlanco.Controls.Add(Me.Label1)
        Me.pnFondoBlanco.Controls.Add(Me.buAccept)
        Me.pnFondoBlanco.Controls.Add(Me.buCancel)
        Me.pnFondoBlanco.Font = Nothing
        Me.ToolTip1.SetToolTip(Me.pnFondoBlanco, resources.GetString("pnFondoBlanco.ToolTip"))
        '
        'pnParentContainer
        '
        Me.pnParentContainer.AccessibleDescription = Nothing
        Me.pnParentContainer.AccessibleName = Nothing
        resources.ApplyResources(Me.pnParentContainer, "pnParentContainer")
        Me.pnParentContainer.BackgroundImage = Nothing
        Me.pnParentContainer.Font = Nothing
        Me.ToolTip1.SetToolTip(Me.pnParentContainer, resources.GetString("pnParentContainer.ToolTip"))
        '
        'lblTitulo
        '
        Me.lblTitulo.AccessibleDescription = Nothing
        Me.lblTitulo.AccessibleName = Nothing
        resources.ApplyResources(Me.lblTitulo, "lblTitulo")
        Me.lblTitulo.BackgroundImage = Nothing
        Me.ToolTip1.SetToolTip(Me.lblTitulo, resources.GetString("lblTitulo.ToolTip"))
        '
        'pbMaximizar
        '
        Me.pbMaximizar.AccessibleDescription = Nothing
        Me.pbMaximizar.AccessibleName = Nothing
        resources.ApplyResources(Me.pbMaximizar, "pbMaximizar")
        Me.pbMaximizar.BackgroundImage = Nothing
        Me.pbMaximizar.Font = Nothing
        Me.pbMaximizar.ImageLocation = Nothing
        Me.ToolTip1.SetToolTip(Me.pbMaximizar, resources.GetString("pbMaximizar.ToolTip"))
        '
        'pbMinimizar
        '
        Me.pbMinimizar.AccessibleDescription = Nothing
        Me.pbMinimizar.AccessibleName = Nothing
        resources.ApplyResources(Me.pbMinimizar, "pbMinimizar")
        Me.pbMinimizar.BackgroundImage = Nothing
        Me.pbMinimizar.Font = Nothing
        Me.pbMinimizar.ImageLocation = Nothing
        Me.ToolTip1.SetToolTip(Me.pbMinimizar, resources.GetString("pbMinimizar.ToolTip"))
        '
        'pbCerrar
        '
        Me.pbCerrar.AccessibleDescription = Nothing
        Me.pbCerrar.AccessibleName = Nothing
        resources.ApplyResources(Me.pbCerrar, "pbCerrar")
        Me.pbCerrar.BackgroundImage = Nothing
        Me.pbCerrar.Font = Nothing
        Me.pbCerrar.ImageLocation = Nothing
        Me.ToolTip1.SetToolTip(Me.pbCerrar, resources.GetString("pbCerrar.ToolTip"))
        '
        'pbPe
        '
        Me.pbPe.AccessibleDescription = Nothing
        Me.pbPe.AccessibleName = Nothing
        resources.ApplyResources(Me.pbPe, "pbPe")
        Me.pbPe.BackgroundImage = Nothing
        Me.pbPe.Font = Nothing
        Me.pbPe.ImageLocation = Nothing
        Me.ToolTip1.SetToolTip(Me.pbPe, resources.GetString("pbPe.ToolTip"))
        '
        'pbEsquinaDereita
        '
        Me.pbEsquinaDereita.AccessibleDescription = Nothing
        Me.pbEsquinaDereita.AccessibleName = Nothing
        resources.ApplyResources(Me.pbEsquinaDereita, "pbEsquinaDereita")
        Me.pbEsquinaDereita.BackgroundImage = Nothing
        Me.pbEsquinaDereita.Font = Nothing
        Me.pbEsquinaDereita.ImageLocation = Nothing
        Me.ToolTip1.SetToolTip(Me.pbEsquinaDereita, resources.GetString("pbEsquinaDereita.ToolTip"))
        '
        'pbEsquinaEsquerda
        '
        Me.pbEsquinaEsquerda.AccessibleDescription = Nothing
        Me.pbEsquinaEsquerda.AccessibleName = Nothing
        resources.ApplyResources(Me.pbEsquinaEsquerda, "pbEsquinaEsquerda")
        Me.pbEsquinaEsquerda.BackgroundImage = Nothing
        Me.pbEsquinaEsquerda.Font = Nothing
        Me.pbEsquinaEsquerda.ImageLocation = Nothing
        Me.ToolTip1.SetToolTip(Me.pbEsquinaEsquerda, resources.GetString("pbEsquinaEsquerda.ToolTip"))
        '
        'pbCabeceira
        '
        Me.pbCabeceira.AccessibleDescription = Nothing
        Me.pbCabeceira.AccessibleName = Nothing
        resources.ApplyResources(Me.pbCabeceira, "pbCabeceira")
        Me.pbCabeceira.BackgroundImage = Nothing
        Me.pbCabeceira.Font = Nothing
        Me.pbCabeceira.ImageLocation = Nothing
        Me.ToolTip1.SetToolTip(Me.pbCabeceira, resources.GetString("pbCabeceira.ToolTip"))
        '
        'buAccept
        '
        Me.buAccept.AccessibleDescription = Nothing
        Me.buAccept.AccessibleName = Nothing
        resources.ApplyResources(Me.buAccept, "buAccept")
        Me.buAccept.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buAccept.BackgroundImage = Nothing
        Me.buAccept.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buAccept.Font = Nothing
        Me.buAccept.Name = "buAccept"
        Me.ToolTip1.SetToolTip(Me.buAccept, resources.GetString("buAccept.ToolTip"))
        Me.buAccept.UseVisualStyleBackColor = True
        '
        'buCancel
        '
        Me.buCancel.AccessibleDescription = Nothing
        Me.buCancel.AccessibleName = Nothing
        resources.ApplyResources(Me.buCancel, "buCancel")
        Me.buCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buCancel.BackgroundImage = Nothing
        Me.buCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buCancel.Font = Nothing
        Me.buCancel.Name = "buCancel"
        Me.ToolTip1.SetToolTip(Me.buCancel, resources.GetString("buCancel.ToolTip"))
        Me.buCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'lvContacts
        '
        Me.lvContacts.AccessibleDescription = Nothing
        Me.lvContacts.AccessibleName = Nothing
        resources.ApplyResources(Me.lvContacts, "lvContacts")
        Me.lvContacts.AllowResizeColumns = True
        Me.lvContacts.BackColor = System.Drawing.Color.White
        Me.lvContacts.BackgroundImage = Nothing
        Me.lvContacts.CheckBoxes = True
        Me.lvContacts.FullRowSelect = True
        Me.lvContacts.Name = "lvContacts"
        Me.lvContacts.OwnerDraw = True
        Me.ToolTip1.SetToolTip(Me.lvContacts, resources.GetString("lvContacts.ToolTip"))
        Me.lvContacts.UseCompatibleStateImageBehavior = False
        '
        'buSelectAll
        '
        Me.buSelectAll.AccessibleDescription = Nothing
        Me.buSelectAll.AccessibleName = Nothing
        resources.ApplyResources(Me.buSelectAll, "buSelectAll")
        Me.buSelectAll.Font = Nothing
        Me.buSelectAll.Name = "buSelectAll"
        Me.ToolTip1.SetToolTip(Me.buSelectAll, resources.GetString("buSelectAll.ToolTip"))
        Me.buSelectAll.UseVisualStyleBackColor = True
        '
        'buUnselect
        '
        Me.buUnselect.AccessibleDescription = Nothing
        Me.buUnselect.AccessibleName = Nothing
        resources.ApplyResources(Me.buUnselect, "buUnselect")
        Me.buUnselect.Font = Nothing
        Me.buUnselect.Name = "buUnselect"
        Me.ToolTip1.SetToolTip(Me.buUnselect, resources.GetString("buUnselect.ToolTip"))
        Me.buUnselect.UseVisualStyleBackColor = True
        '
        'buInvertSelection
        '
        Me.buInvertSelection.AccessibleDescription = Nothing
        Me.buInvertSelection.AccessibleName = Nothing
        resources.ApplyResources(Me.buInvertSelection, "buInvertSelection")
        Me.buInvertSelection.Font = Nothing
        Me.buInvertSelection.Name = "buInvertSelection"
        Me.ToolTip1.SetToolTip(Me.buInvertSelection, resources.GetString("buInvertSelection.ToolTip"))
        Me.buInvertSelection.UseVisualStyleBackColor = True
        '
        'frmImportSelection
        '
        Me.AcceptButton = Me.buAccept
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.CancelButton = Me.buCancel
        Me.Font = Nothing
        Me.Icon = Nothing
        Me.MinimizeBox = False
        Me.Name = "frmImportSelection"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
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
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents buAccept As System.Windows.Forms.Button
    Private WithEvents buCancel As System.Windows.Forms.Button
    Friend WithEvents lvContacts As ZenviTro.ListViewDrawed
    Friend WithEvents buInvertSelection As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents buUnselect As System.Windows.Forms.Button
    Friend WithEvents buSelectAll As System.Windows.Forms.Button
End Class
