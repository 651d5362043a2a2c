<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAcercaDe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAcercaDe))
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.buAccept = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.pnFondoBlanco.SuspendLayout()
        Me.pnParentContainer.SuspendLayout()
        CType(Me.pbMaximizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMinimizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCerrar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEsquinaDereita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEsquinaEsquerda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCabeceira, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnFondoBlanco
        '
        resources.ApplyResources(Me.pnFondoBlanco, "pnFondoBlanco")
        Me.pnFondoBlanco.Controls.Add(Me.LinkLabel1)
        Me.pnFondoBlanco.Controls.Add(Me.lblCompany)
        Me.pnFondoBlanco.Controls.Add(Me.lblVersion)
        Me.pnFondoBlanco.Controls.Add(Me.Label3)
        Me.pnFondoBlanco.Controls.Add(Me.Label2)
        Me.pnFondoBlanco.Controls.Add(Me.Label1)
        Me.pnFondoBlanco.Controls.Add(Me.RichTextBox1)
        Me.pnFondoBlanco.Controls.Add(Me.PictureBox1)
        Me.pnFondoBlanco.Controls.Add(Me.buAccept)
        '
        'pnParentContainer
        '
        resources.ApplyResources(Me.pnParentContainer, "pnParentContainer")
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
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.RichTextBox1, "RichTextBox1")
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        '
        'buAccept
        '
        resources.ApplyResources(Me.buAccept, "buAccept")
        Me.buAccept.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.buAccept.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buAccept.Name = "buAccept"
        Me.buAccept.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'lblCompany
        '
        resources.ApplyResources(Me.lblCompany, "lblCompany")
        Me.lblCompany.Name = "lblCompany"
        '
        'lblVersion
        '
        resources.ApplyResources(Me.lblVersion, "lblVersion")
        Me.lblVersion.Name = "lblVersion"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Gray
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.Gray
        '
        'frmAcercaDe
        '
        Me.AcceptButton = Me.buAccept
        Me.AllowResize = False
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.buAccept
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAcercaDe"
        Me.OnlyCloseBox = True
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
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents buAccept As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
