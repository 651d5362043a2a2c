<Global.System.Serializable(),Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGeneric
    Inherits System.Windows.Forms.Form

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
        Me.pnFondoBlanco = New System.Windows.Forms.Panel
        Me.pbPe = New System.Windows.Forms.PictureBox
        Me.pbEsquinaDereita = New System.Windows.Forms.PictureBox
        Me.pbEsquinaEsquerda = New System.Windows.Forms.PictureBox
        Me.pbMaximizar = New System.Windows.Forms.PictureBox
        Me.pbMinimizar = New System.Windows.Forms.PictureBox
        Me.pbCerrar = New System.Windows.Forms.PictureBox
        Me.pbCabeceira = New System.Windows.Forms.PictureBox
        Me.pnParentContainer = New System.Windows.Forms.Panel
        Me.lblTitulo = New System.Windows.Forms.Label
        CType(Me.pbPe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEsquinaDereita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEsquinaEsquerda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMaximizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMinimizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCerrar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCabeceira, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnParentContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnFondoBlanco
        '
        Me.pnFondoBlanco.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFondoBlanco.BackColor = System.Drawing.Color.White
        Me.pnFondoBlanco.Location = New System.Drawing.Point(10, 45)
        Me.pnFondoBlanco.Name = "pnFondoBlanco"
        Me.pnFondoBlanco.Size = New System.Drawing.Size(769, 441)
        Me.pnFondoBlanco.TabIndex = 61
        '
        'pbPe
        '
        Me.pbPe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbPe.Image = My.Resources.Esquina_Inferior
        Me.pbPe.Location = New System.Drawing.Point(10, 486)
        Me.pbPe.Name = "pbPe"
        Me.pbPe.Size = New System.Drawing.Size(769, 9)
        Me.pbPe.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbPe.TabIndex = 56
        Me.pbPe.TabStop = False
        '
        'pbEsquinaDereita
        '
        Me.pbEsquinaDereita.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbEsquinaDereita.Image = My.Resources.Esquina_Esquerda_Como_Dereita
        Me.pbEsquinaDereita.Location = New System.Drawing.Point(776, 45)
        Me.pbEsquinaDereita.Name = "pbEsquinaDereita"
        Me.pbEsquinaDereita.Size = New System.Drawing.Size(3, 441)
        Me.pbEsquinaDereita.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbEsquinaDereita.TabIndex = 55
        Me.pbEsquinaDereita.TabStop = False
        '
        'pbEsquinaEsquerda
        '
        Me.pbEsquinaEsquerda.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbEsquinaEsquerda.Image = My.Resources.Esquina_Esquerda
        Me.pbEsquinaEsquerda.Location = New System.Drawing.Point(10, 45)
        Me.pbEsquinaEsquerda.Name = "pbEsquinaEsquerda"
        Me.pbEsquinaEsquerda.Size = New System.Drawing.Size(3, 441)
        Me.pbEsquinaEsquerda.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbEsquinaEsquerda.TabIndex = 54
        Me.pbEsquinaEsquerda.TabStop = False
        '
        'pbMaximizar
        '
        Me.pbMaximizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbMaximizar.BackColor = System.Drawing.Color.Transparent
        Me.pbMaximizar.Image = My.Resources.Maximizar
        Me.pbMaximizar.Location = New System.Drawing.Point(722, 18)
        Me.pbMaximizar.Name = "pbMaximizar"
        Me.pbMaximizar.Size = New System.Drawing.Size(25, 16)
        Me.pbMaximizar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbMaximizar.TabIndex = 59
        Me.pbMaximizar.TabStop = False
        '
        'pbMinimizar
        '
        Me.pbMinimizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbMinimizar.BackColor = System.Drawing.Color.Transparent
        Me.pbMinimizar.Image = My.Resources.Minimizar
        Me.pbMinimizar.Location = New System.Drawing.Point(699, 18)
        Me.pbMinimizar.Name = "pbMinimizar"
        Me.pbMinimizar.Size = New System.Drawing.Size(23, 16)
        Me.pbMinimizar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbMinimizar.TabIndex = 58
        Me.pbMinimizar.TabStop = False
        '
        'pbCerrar
        '
        Me.pbCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCerrar.BackColor = System.Drawing.Color.Transparent
        Me.pbCerrar.Image = My.Resources.Cerrar
        Me.pbCerrar.Location = New System.Drawing.Point(747, 18)
        Me.pbCerrar.Name = "pbCerrar"
        Me.pbCerrar.Size = New System.Drawing.Size(23, 16)
        Me.pbCerrar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbCerrar.TabIndex = 57
        Me.pbCerrar.TabStop = False
        '
        'pbCabeceira
        '
        Me.pbCabeceira.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCabeceira.Image = My.Resources.Esquina_Superior
        Me.pbCabeceira.Location = New System.Drawing.Point(10, 10)
        Me.pbCabeceira.Name = "pbCabeceira"
        Me.pbCabeceira.Size = New System.Drawing.Size(769, 35)
        Me.pbCabeceira.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbCabeceira.TabIndex = 53
        Me.pbCabeceira.TabStop = False
        '
        'pnParentContainer
        '
        Me.pnParentContainer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)), System.Windows.Forms.AnchorStyles)
        Me.pnParentContainer.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnParentContainer.Controls.Add(Me.lblTitulo)
        Me.pnParentContainer.Controls.Add(Me.pbPe)
        Me.pnParentContainer.Controls.Add(Me.pbEsquinaDereita)
        Me.pnParentContainer.Controls.Add(Me.pbEsquinaEsquerda)
        Me.pnParentContainer.Controls.Add(Me.pbMaximizar)
        Me.pnParentContainer.Controls.Add(Me.pbMinimizar)
        Me.pnParentContainer.Controls.Add(Me.pbCerrar)
        Me.pnParentContainer.Controls.Add(Me.pbCabeceira)
        Me.pnParentContainer.Controls.Add(Me.pnFondoBlanco)
        Me.pnParentContainer.Location = New System.Drawing.Point(0, 0)
        Me.pnParentContainer.Name = "pnParentContainer"
        Me.pnParentContainer.Size = New System.Drawing.Size(789, 505)
        Me.pnParentContainer.TabIndex = 0
        '
        'lblTitulo
        '
        Me.lblTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.lblTitulo.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.ForeColor = System.Drawing.Color.GhostWhite
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(329, 18)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(151, 21)
        Me.lblTitulo.TabIndex = 68
        Me.lblTitulo.Text = "sytatro SMS 99.99.99"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmGeneric
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        MyBase.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(789, 505)
        Me.Controls.Add(Me.pnParentContainer)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimumSize = New System.Drawing.Size(275, 140)
        Me.Name = "frmGeneric"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmGeneric"
        MyBase.TransparencyKey = System.Drawing.Color.LightSteelBlue
        CType(Me.pbPe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEsquinaDereita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEsquinaEsquerda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMaximizar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMinimizar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCerrar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCabeceira, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnParentContainer.ResumeLayout(False)
        Me.pnParentContainer.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents pnFondoBlanco As System.Windows.Forms.Panel
    Protected WithEvents pnParentContainer As System.Windows.Forms.Panel
    Protected WithEvents pbMaximizar As System.Windows.Forms.PictureBox
    Protected WithEvents pbMinimizar As System.Windows.Forms.PictureBox
    Protected WithEvents pbCerrar As System.Windows.Forms.PictureBox
    Protected WithEvents pbPe As System.Windows.Forms.PictureBox
    Protected WithEvents pbEsquinaDereita As System.Windows.Forms.PictureBox
    Protected WithEvents pbEsquinaEsquerda As System.Windows.Forms.PictureBox
    Protected WithEvents pbCabeceira As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
End Class
