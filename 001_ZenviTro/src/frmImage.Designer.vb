<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImage
    Inherits ZenviTro.frmGeneric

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImage))
        Me.buOriginalSize = New System.Windows.Forms.Button()
        Me.buFitToWindow = New System.Windows.Forms.Button()
        Me.buZoomUp = New System.Windows.Forms.Button()
        Me.buZoomDown = New System.Windows.Forms.Button()
        Me.buRotateLeft = New System.Windows.Forms.Button()
        Me.buRotateRight = New System.Windows.Forms.Button()
        Me.buFlipHor = New System.Windows.Forms.Button()
        Me.buFlipVer = New System.Windows.Forms.Button()
        Me.buSave = New System.Windows.Forms.Button()
        Me.pnImage = New System.Windows.Forms.Panel()
        Me.pbImage = New System.Windows.Forms.PictureBox()
        Me.buCutOut = New System.Windows.Forms.Button()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.buRestore = New System.Windows.Forms.Button()
        Me.nupZoom = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nupDimWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkDimensions = New System.Windows.Forms.CheckBox()
        Me.imDimensions = New System.Windows.Forms.ImageList(Me.components)
        Me.nupDimHeight = New System.Windows.Forms.NumericUpDown()
        Me.buChange = New System.Windows.Forms.Button()
        Me.sfdImage = New System.Windows.Forms.SaveFileDialog()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.pnFondoBlanco.SuspendLayout()
        Me.pnParentContainer.SuspendLayout()
        CType(Me.pbMaximizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMinimizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCerrar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEsquinaDereita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEsquinaEsquerda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCabeceira, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnImage.SuspendLayout()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupDimWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nupDimHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnFondoBlanco
        '
        Me.pnFondoBlanco.Controls.Add(Me.buCutOut)
        Me.pnFondoBlanco.Controls.Add(Me.Label1)
        Me.pnFondoBlanco.Controls.Add(Me.nupZoom)
        Me.pnFondoBlanco.Controls.Add(Me.buRestore)
        Me.pnFondoBlanco.Controls.Add(Me.TrackBar1)
        Me.pnFondoBlanco.Controls.Add(Me.pnImage)
        Me.pnFondoBlanco.Controls.Add(Me.buSave)
        Me.pnFondoBlanco.Controls.Add(Me.buFlipVer)
        Me.pnFondoBlanco.Controls.Add(Me.buFlipHor)
        Me.pnFondoBlanco.Controls.Add(Me.buRotateRight)
        Me.pnFondoBlanco.Controls.Add(Me.buRotateLeft)
        Me.pnFondoBlanco.Controls.Add(Me.buZoomDown)
        Me.pnFondoBlanco.Controls.Add(Me.buZoomUp)
        Me.pnFondoBlanco.Controls.Add(Me.buFitToWindow)
        Me.pnFondoBlanco.Controls.Add(Me.buOriginalSize)
        Me.pnFondoBlanco.Controls.Add(Me.GroupBox1)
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
        'buOriginalSize
        '
        resources.ApplyResources(Me.buOriginalSize, "buOriginalSize")
        Me.buOriginalSize.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buOriginalSize, resources.GetString("buOriginalSize.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buOriginalSize, CType(resources.GetObject("buOriginalSize.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buOriginalSize.Name = "buOriginalSize"
        Me.HelpProvider1.SetShowHelp(Me.buOriginalSize, CType(resources.GetObject("buOriginalSize.ShowHelp"), Boolean))
        Me.buOriginalSize.UseVisualStyleBackColor = True
        '
        'buFitToWindow
        '
        resources.ApplyResources(Me.buFitToWindow, "buFitToWindow")
        Me.buFitToWindow.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buFitToWindow, resources.GetString("buFitToWindow.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buFitToWindow, CType(resources.GetObject("buFitToWindow.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buFitToWindow.Name = "buFitToWindow"
        Me.HelpProvider1.SetShowHelp(Me.buFitToWindow, CType(resources.GetObject("buFitToWindow.ShowHelp"), Boolean))
        Me.buFitToWindow.UseVisualStyleBackColor = True
        '
        'buZoomUp
        '
        resources.ApplyResources(Me.buZoomUp, "buZoomUp")
        Me.buZoomUp.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buZoomUp, resources.GetString("buZoomUp.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buZoomUp, CType(resources.GetObject("buZoomUp.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buZoomUp.Name = "buZoomUp"
        Me.HelpProvider1.SetShowHelp(Me.buZoomUp, CType(resources.GetObject("buZoomUp.ShowHelp"), Boolean))
        Me.buZoomUp.UseVisualStyleBackColor = True
        '
        'buZoomDown
        '
        resources.ApplyResources(Me.buZoomDown, "buZoomDown")
        Me.buZoomDown.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buZoomDown, resources.GetString("buZoomDown.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buZoomDown, CType(resources.GetObject("buZoomDown.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buZoomDown.Name = "buZoomDown"
        Me.HelpProvider1.SetShowHelp(Me.buZoomDown, CType(resources.GetObject("buZoomDown.ShowHelp"), Boolean))
        Me.buZoomDown.UseVisualStyleBackColor = True
        '
        'buRotateLeft
        '
        resources.ApplyResources(Me.buRotateLeft, "buRotateLeft")
        Me.buRotateLeft.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buRotateLeft, resources.GetString("buRotateLeft.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buRotateLeft, CType(resources.GetObject("buRotateLeft.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buRotateLeft.Name = "buRotateLeft"
        Me.HelpProvider1.SetShowHelp(Me.buRotateLeft, CType(resources.GetObject("buRotateLeft.ShowHelp"), Boolean))
        Me.buRotateLeft.UseVisualStyleBackColor = True
        '
        'buRotateRight
        '
        resources.ApplyResources(Me.buRotateRight, "buRotateRight")
        Me.buRotateRight.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buRotateRight, resources.GetString("buRotateRight.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buRotateRight, CType(resources.GetObject("buRotateRight.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buRotateRight.Name = "buRotateRight"
        Me.HelpProvider1.SetShowHelp(Me.buRotateRight, CType(resources.GetObject("buRotateRight.ShowHelp"), Boolean))
        Me.buRotateRight.UseVisualStyleBackColor = True
        '
        'buFlipHor
        '
        resources.ApplyResources(Me.buFlipHor, "buFlipHor")
        Me.buFlipHor.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buFlipHor, resources.GetString("buFlipHor.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buFlipHor, CType(resources.GetObject("buFlipHor.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buFlipHor.Name = "buFlipHor"
        Me.HelpProvider1.SetShowHelp(Me.buFlipHor, CType(resources.GetObject("buFlipHor.ShowHelp"), Boolean))
        Me.buFlipHor.UseVisualStyleBackColor = True
        '
        'buFlipVer
        '
        resources.ApplyResources(Me.buFlipVer, "buFlipVer")
        Me.buFlipVer.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buFlipVer, resources.GetString("buFlipVer.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buFlipVer, CType(resources.GetObject("buFlipVer.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buFlipVer.Name = "buFlipVer"
        Me.HelpProvider1.SetShowHelp(Me.buFlipVer, CType(resources.GetObject("buFlipVer.ShowHelp"), Boolean))
        Me.buFlipVer.UseVisualStyleBackColor = True
        '
        'buSave
        '
        resources.ApplyResources(Me.buSave, "buSave")
        Me.buSave.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buSave, resources.GetString("buSave.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buSave, CType(resources.GetObject("buSave.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buSave.Name = "buSave"
        Me.HelpProvider1.SetShowHelp(Me.buSave, CType(resources.GetObject("buSave.ShowHelp"), Boolean))
        Me.buSave.UseVisualStyleBackColor = True
        '
        'pnImage
        '
        resources.ApplyResources(Me.pnImage, "pnImage")
        Me.pnImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnImage.Controls.Add(Me.pbImage)
        Me.pnImage.Name = "pnImage"
        '
        'pbImage
        '
        Me.HelpProvider1.SetHelpKeyword(Me.pbImage, resources.GetString("pbImage.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.pbImage, CType(resources.GetObject("pbImage.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.pbImage, "pbImage")
        Me.pbImage.Name = "pbImage"
        Me.HelpProvider1.SetShowHelp(Me.pbImage, CType(resources.GetObject("pbImage.ShowHelp"), Boolean))
        Me.pbImage.TabStop = False
        '
        'buCutOut
        '
        resources.ApplyResources(Me.buCutOut, "buCutOut")
        Me.buCutOut.FlatAppearance.BorderSize = 0
        Me.HelpProvider1.SetHelpKeyword(Me.buCutOut, resources.GetString("buCutOut.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buCutOut, CType(resources.GetObject("buCutOut.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buCutOut.Name = "buCutOut"
        Me.HelpProvider1.SetShowHelp(Me.buCutOut, CType(resources.GetObject("buCutOut.ShowHelp"), Boolean))
        Me.buCutOut.UseVisualStyleBackColor = True
        '
        'TrackBar1
        '
        resources.ApplyResources(Me.TrackBar1, "TrackBar1")
        Me.HelpProvider1.SetHelpKeyword(Me.TrackBar1, resources.GetString("TrackBar1.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.TrackBar1, CType(resources.GetObject("TrackBar1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.TrackBar1.Name = "TrackBar1"
        Me.HelpProvider1.SetShowHelp(Me.TrackBar1, CType(resources.GetObject("TrackBar1.ShowHelp"), Boolean))
        Me.TrackBar1.Value = 10
        '
        'buRestore
        '
        resources.ApplyResources(Me.buRestore, "buRestore")
        Me.HelpProvider1.SetHelpKeyword(Me.buRestore, resources.GetString("buRestore.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buRestore, CType(resources.GetObject("buRestore.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buRestore.Name = "buRestore"
        Me.HelpProvider1.SetShowHelp(Me.buRestore, CType(resources.GetObject("buRestore.ShowHelp"), Boolean))
        Me.buRestore.UseVisualStyleBackColor = True
        '
        'nupZoom
        '
        resources.ApplyResources(Me.nupZoom, "nupZoom")
        Me.nupZoom.DecimalPlaces = 2
        Me.HelpProvider1.SetHelpKeyword(Me.nupZoom, resources.GetString("nupZoom.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.nupZoom, CType(resources.GetObject("nupZoom.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.nupZoom.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nupZoom.Name = "nupZoom"
        Me.HelpProvider1.SetShowHelp(Me.nupZoom, CType(resources.GetObject("nupZoom.ShowHelp"), Boolean))
        Me.nupZoom.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'nupDimWidth
        '
        resources.ApplyResources(Me.nupDimWidth, "nupDimWidth")
        Me.HelpProvider1.SetHelpKeyword(Me.nupDimWidth, resources.GetString("nupDimWidth.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.nupDimWidth, CType(resources.GetObject("nupDimWidth.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.nupDimWidth.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nupDimWidth.Name = "nupDimWidth"
        Me.HelpProvider1.SetShowHelp(Me.nupDimWidth, CType(resources.GetObject("nupDimWidth.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkDimensions)
        Me.GroupBox1.Controls.Add(Me.nupDimHeight)
        Me.GroupBox1.Controls.Add(Me.buChange)
        Me.GroupBox1.Controls.Add(Me.nupDimWidth)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider1.SetHelpKeyword(Me.GroupBox1, resources.GetString("GroupBox1.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.GroupBox1, CType(resources.GetObject("GroupBox1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox1, CType(resources.GetObject("GroupBox1.ShowHelp"), Boolean))
        Me.GroupBox1.TabStop = False
        '
        'chkDimensions
        '
        resources.ApplyResources(Me.chkDimensions, "chkDimensions")
        Me.chkDimensions.FlatAppearance.BorderSize = 0
        Me.chkDimensions.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.chkDimensions.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.chkDimensions.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.chkDimensions.ImageList = Me.imDimensions
        Me.chkDimensions.Name = "chkDimensions"
        Me.chkDimensions.UseVisualStyleBackColor = True
        '
        'imDimensions
        '
        Me.imDimensions.ImageStream = CType(resources.GetObject("imDimensions.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imDimensions.TransparentColor = System.Drawing.Color.Transparent
        Me.imDimensions.Images.SetKeyName(0, "EIDimensionsPair.png")
        Me.imDimensions.Images.SetKeyName(1, "EIDimensionsNotPair.png")
        '
        'nupDimHeight
        '
        resources.ApplyResources(Me.nupDimHeight, "nupDimHeight")
        Me.HelpProvider1.SetHelpKeyword(Me.nupDimHeight, resources.GetString("nupDimHeight.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.nupDimHeight, CType(resources.GetObject("nupDimHeight.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.nupDimHeight.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nupDimHeight.Name = "nupDimHeight"
        Me.HelpProvider1.SetShowHelp(Me.nupDimHeight, CType(resources.GetObject("nupDimHeight.ShowHelp"), Boolean))
        '
        'buChange
        '
        resources.ApplyResources(Me.buChange, "buChange")
        Me.HelpProvider1.SetHelpKeyword(Me.buChange, resources.GetString("buChange.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.buChange, CType(resources.GetObject("buChange.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.buChange.Name = "buChange"
        Me.HelpProvider1.SetShowHelp(Me.buChange, CType(resources.GetObject("buChange.ShowHelp"), Boolean))
        Me.buChange.UseVisualStyleBackColor = True
        '
        'sfdImage
        '
        resources.ApplyResources(Me.sfdImage, "sfdImage")
        Me.sfdImage.FilterIndex = 0
        Me.sfdImage.OverwritePrompt = False
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'frmImage
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.MinimumSize = Me.Size
        Me.Name = "frmImage"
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
        Me.pnImage.ResumeLayout(False)
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupDimWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nupDimHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents buOriginalSize As System.Windows.Forms.Button
    Friend WithEvents buFlipVer As System.Windows.Forms.Button
    Friend WithEvents buFlipHor As System.Windows.Forms.Button
    Friend WithEvents buRotateRight As System.Windows.Forms.Button
    Friend WithEvents buRotateLeft As System.Windows.Forms.Button
    Friend WithEvents buZoomDown As System.Windows.Forms.Button
    Friend WithEvents buZoomUp As System.Windows.Forms.Button
    Friend WithEvents buFitToWindow As System.Windows.Forms.Button
    Friend WithEvents buSave As System.Windows.Forms.Button
    Friend WithEvents pnImage As System.Windows.Forms.Panel
    Friend WithEvents pbImage As System.Windows.Forms.PictureBox
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents buCutOut As System.Windows.Forms.Button
    Friend WithEvents buRestore As System.Windows.Forms.Button
    Friend WithEvents nupZoom As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents buChange As System.Windows.Forms.Button
    Friend WithEvents nupDimWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nupDimHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkDimensions As System.Windows.Forms.CheckBox
    Friend WithEvents imDimensions As System.Windows.Forms.ImageList
    Friend WithEvents sfdImage As System.Windows.Forms.SaveFileDialog
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
