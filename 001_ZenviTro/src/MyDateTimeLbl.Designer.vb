<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class MyDateTimeLbl
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        If disposing Then fDateForm.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MyDateTimeLbl))
        Me.txDate = New System.Windows.Forms.TextBox
        Me.buShowCalendar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txDate
        '
        Me.txDate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txDate, "txDate")
        Me.txDate.Name = "txDate"
        Me.txDate.ReadOnly = True
        '
        'buShowCalendar
        '
        resources.ApplyResources(Me.buShowCalendar, "buShowCalendar")
        Me.buShowCalendar.Name = "buShowCalendar"
        Me.buShowCalendar.UseVisualStyleBackColor = True
        '
        'MyDateTimeLbl
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.buShowCalendar)
        Me.Controls.Add(Me.txDate)
        Me.MaximumSize = New System.Drawing.Size(216, 20)
        Me.MinimumSize = New System.Drawing.Size(216, 20)
        Me.Name = "MyDateTimeLbl"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txDate As System.Windows.Forms.TextBox
    Friend WithEvents buShowCalendar As System.Windows.Forms.Button

End Class
