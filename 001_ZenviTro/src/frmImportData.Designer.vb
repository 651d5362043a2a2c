<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportData
    Inherits frmGeneric

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportData))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txFile = New System.Windows.Forms.TextBox
        Me.buSelect = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txSep = New System.Windows.Forms.TextBox
        Me.rbOther = New System.Windows.Forms.RadioButton
        Me.rbPyC = New System.Windows.Forms.RadioButton
        Me.rbC = New System.Windows.Forms.RadioButton
        Me.rbEsp = New System.Windows.Forms.RadioButton
        Me.rbTab = New System.Windows.Forms.RadioButton
        Me.buAccept = New System.Windows.Forms.Button
        Me.buCancel = New System.Windows.Forms.Button
        Me.lblText = New System.Windows.Forms.Label
        Me.pnFondoBlanco.SuspendLayout()
        Me.pnParentContainer.SuspendLayout()
        CType(Me.pbMaximizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMinimizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCerrar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEsquinaDereita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEsquinaEsquerda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCabeceira, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnFondoBlanco
        '
        Me.pnFondoBlanco.Controls.Add(Me.lblText)
        Me.pnFondoBlanco.Controls.Add(Me.buAccept)
        Me.pnFondoBlanco.Controls.Add(Me.buCancel)
        Me.pnFondoBlanco.Controls.Add(Me.GroupBox1)
        Me.pnFondoBlanco.Controls.Add(Me.buSelect)
        Me.pnFondoBlanco.Controls.Add(Me.txFile)
        Me.pnFondoBlanco.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.pnFondoBlanco, "pnFondoBlanco")
        '
        'pnParentContainer
        '
        resources.ApplyResources(Me.pnParentContainer, "pnParentContainer")
        '
        'lblTitulo
        '
        resources.ApplyResources(Me.lblTitulo, "lblTitulo")
        '
        'pbMaximizar
        '
        resources.ApplyResources(Me.pbMaximizar, "pbMaximizar")
        '
        'pbMinimizar
        '
        resources.ApplyResources(Me.pbMinimizar, "pbMinimizar")
        '
        'pbCerrar
        '
        resources.ApplyResources(Me.pbCerrar, "pbCerrar")
        '
        'pbPe
        '
        resources.ApplyResources(Me.pbPe, "pbPe")
        '
        'pbEsquinaDereita
        '
        resources.ApplyResources(Me.pbEsquinaDereita, "pbEsquinaDereita")
        '
        'pbEsquinaEsquerda
        '
        resources.ApplyResources(Me.pbEsquinaEsquerda, "pbEsquinaEsquerda")
        '
        'pbCabeceira
        '
        resources.ApplyResources(Me.pbCabeceira, "pbCabeceira")
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txFile
        '
        resources.ApplyResources(Me.txFile, "txFile")
        Me.txFile.Name = "txFile"
        '
        'buSelect
        '
        resources.ApplyResources(Me.buSelect, "buSelect")
        Me.buSelect.Name = "buSelect"
        Me.buSelect.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox1.Controls.Add(Me.txSep)
        Me.GroupBox1.Controls.Add(Me.rbOther)
        Me.GroupBox1.Controls.Add(Me.rbPyC)
        Me.GroupBox1.Controls.Add(Me.rbC)
        Me.GroupBox1.Controls.Add(Me.rbEsp)
        Me.GroupBox1.Controls.Add(Me.rbTab)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'txSep
        '
        Me.txSep.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.txSep, "txSep")
        Me.txSep.Name = "txSep"
        '
        'rbOther
        '
        resources.ApplyResources(Me.rbOther, "rbOther")
        Me.rbOther.Name = "rbOther"
        Me.rbOther.TabStop = True
        Me.rbOther.UseVisualStyleBackColor = True
        '
        'rbPyC
        '
        resources.ApplyResources(Me.rbPyC, "rbPyC")
        Me.rbPyC.Name = "rbPyC"
        Me.rbPyC.TabStop = True
        Me.rbPyC.UseVisualStyleBackColor = True
        '
        'rbC
        '
        resources.ApplyResources(Me.rbC, "rbC")
        Me.rbC.BackColor = System.Drawing.SystemColors.Window
        Me.rbC.Name = "rbC"
        Me.rbC.TabStop = True
        Me.rbC.UseVisualStyleBackColor = False
        '
        'rbEsp
        '
        resources.ApplyResources(Me.rbEsp, "rbEsp")
        Me.rbEsp.Name = "rbEsp"
        Me.rbEsp.TabStop = True
        Me.rbEsp.UseVisualStyleBackColor = True
        '
        'rbTab
        '
        resources.ApplyResources(Me.rbTab, "rbTab")
        Me.rbTab.Name = "rbTab"
        Me.rbTab.TabStop = True
        Me.rbTab.UseVisualStyleBackColor = True
        '
        'buAccept
        '
        resources.ApplyResources(Me.buAccept, "buAccept")
        Me.buAccept.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buAccept.Name = "buAccept"
        Me.buAccept.UseVisualStyleBackColor = True
        '
        'buCancel
        '
        resources.ApplyResources(Me.buCancel, "buCancel")
        Me.buCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buCancel.Name = "buCancel"
        Me.buCancel.UseVisualStyleBackColor = True
        '
        'lblText
        '
        resources.ApplyResources(Me.lblText, "lblText")
        Me.lblText.Name = "lblText"
        '
        'frmImportData
        '
        Me.AcceptButton = Me.buAccept
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.buCancel
        Me.Name = "frmImportData"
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
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbTab As System.Windows.Forms.RadioButton
    Friend WithEvents buSelect As System.Windows.Forms.Button
    Friend WithEvents txFile As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txSep As System.Windows.Forms.TextBox
    Friend WithEvents rbOther As System.Windows.Forms.RadioButton
    Friend WithEvents rbPyC As System.Windows.Forms.RadioButton
    Friend WithEvents rbC As System.Windows.Forms.RadioButton
    Friend WithEvents rbEsp As System.Windows.Forms.RadioButton
    Private WithEvents buAccept As System.Windows.Forms.Button
    Private WithEvents buCancel As System.Windows.Forms.Button
    Friend WithEvents lblText As System.Windows.Forms.Label
End Class
