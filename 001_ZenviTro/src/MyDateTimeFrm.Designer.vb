<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyDateTimeFrm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MyDateTimeFrm))
        Me.lblWeekDay1 = New System.Windows.Forms.Label
        Me.lblWeekDay2 = New System.Windows.Forms.Label
        Me.lblWeekDay3 = New System.Windows.Forms.Label
        Me.lblWeekDay4 = New System.Windows.Forms.Label
        Me.lblWeekDay5 = New System.Windows.Forms.Label
        Me.lblWeekDay6 = New System.Windows.Forms.Label
        Me.lblWeekDay0 = New System.Windows.Forms.Label
        Me.pnWeek = New System.Windows.Forms.Panel
        Me.pnMonthYear = New System.Windows.Forms.Panel
        Me.lblMonth = New System.Windows.Forms.Label
        Me.buPreviousMonth = New System.Windows.Forms.Button
        Me.buNextMonth = New System.Windows.Forms.Button
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.lblYear = New System.Windows.Forms.Label
        Me.lblDe = New System.Windows.Forms.Label
        Me.pnDays = New System.Windows.Forms.Panel
        Me.lblDay07 = New System.Windows.Forms.Label
        Me.lblDay14 = New System.Windows.Forms.Label
        Me.lblDay21 = New System.Windows.Forms.Label
        Me.lblDay28 = New System.Windows.Forms.Label
        Me.lblDay35 = New System.Windows.Forms.Label
        Me.lblDay42 = New System.Windows.Forms.Label
        Me.lblDay02 = New System.Windows.Forms.Label
        Me.lblDay03 = New System.Windows.Forms.Label
        Me.lblDay04 = New System.Windows.Forms.Label
        Me.lblDay05 = New System.Windows.Forms.Label
        Me.lblDay06 = New System.Windows.Forms.Label
        Me.lblDay09 = New System.Windows.Forms.Label
        Me.lblDay10 = New System.Windows.Forms.Label
        Me.lblDay11 = New System.Windows.Forms.Label
        Me.lblDay12 = New System.Windows.Forms.Label
        Me.lblDay13 = New System.Windows.Forms.Label
        Me.lblDay16 = New System.Windows.Forms.Label
        Me.lblDay17 = New System.Windows.Forms.Label
        Me.lblDay18 = New System.Windows.Forms.Label
        Me.lblDay19 = New System.Windows.Forms.Label
        Me.lblDay20 = New System.Windows.Forms.Label
        Me.lblDay23 = New System.Windows.Forms.Label
        Me.lblDay24 = New System.Windows.Forms.Label
        Me.lblDay25 = New System.Windows.Forms.Label
        Me.lblDay26 = New System.Windows.Forms.Label
        Me.lblDay27 = New System.Windows.Forms.Label
        Me.lblDay30 = New System.Windows.Forms.Label
        Me.lblDay31 = New System.Windows.Forms.Label
        Me.lblDay32 = New System.Windows.Forms.Label
        Me.lblDay33 = New System.Windows.Forms.Label
        Me.lblDay34 = New System.Windows.Forms.Label
        Me.lblDay37 = New System.Windows.Forms.Label
        Me.lblDay38 = New System.Windows.Forms.Label
        Me.lblDay39 = New System.Windows.Forms.Label
        Me.lblDay40 = New System.Windows.Forms.Label
        Me.lblDay41 = New System.Windows.Forms.Label
        Me.lblDay08 = New System.Windows.Forms.Label
        Me.lblDay15 = New System.Windows.Forms.Label
        Me.lblDay22 = New System.Windows.Forms.Label
        Me.lblDay36 = New System.Windows.Forms.Label
        Me.lblDay29 = New System.Windows.Forms.Label
        Me.lblDay01 = New System.Windows.Forms.Label
        Me.lblToday = New System.Windows.Forms.Label
        Me.buCancel = New System.Windows.Forms.Button
        Me.pnWeek.SuspendLayout()
        Me.pnMonthYear.SuspendLayout()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnDays.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblWeekDay1
        '
        Me.lblWeekDay1.BackColor = System.Drawing.Color.Transparent
        Me.lblWeekDay1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.lblWeekDay1, "lblWeekDay1")
        Me.lblWeekDay1.Name = "lblWeekDay1"
        '
        'lblWeekDay2
        '
        Me.lblWeekDay2.BackColor = System.Drawing.Color.Transparent
        Me.lblWeekDay2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.lblWeekDay2, "lblWeekDay2")
        Me.lblWeekDay2.Name = "lblWeekDay2"
        '
        'lblWeekDay3
        '
        Me.lblWeekDay3.BackColor = System.Drawing.Color.Transparent
        Me.lblWeekDay3.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.lblWeekDay3, "lblWeekDay3")
        Me.lblWeekDay3.Name = "lblWeekDay3"
        '
        'lblWeekDay4
        '
        Me.lblWeekDay4.BackColor = System.Drawing.Color.Transparent
        Me.lblWeekDay4.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.lblWeekDay4, "lblWeekDay4")
        Me.lblWeekDay4.Name = "lblWeekDay4"
        '
        'lblWeekDay5
        '
        Me.lblWeekDay5.BackColor = System.Drawing.Color.Transparent
        Me.lblWeekDay5.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.lblWeekDay5, "lblWeekDay5")
        Me.lblWeekDay5.Name = "lblWeekDay5"
        '
        'lblWeekDay6
        '
        Me.lblWeekDay6.BackColor = System.Drawing.Color.Transparent
        Me.lblWeekDay6.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.lblWeekDay6, "lblWeekDay6")
        Me.lblWeekDay6.Name = "lblWeekDay6"
        '
        'lblWeekDay0
        '
        Me.lblWeekDay0.BackColor = System.Drawing.Color.Transparent
        Me.lblWeekDay0.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.lblWeekDay0, "lblWeekDay0")
        Me.lblWeekDay0.Name = "lblWeekDay0"
        '
        'pnWeek
        '
        resources.ApplyResources(Me.pnWeek, "pnWeek")
        Me.pnWeek.BackColor = System.Drawing.Color.Gray
        Me.pnWeek.Controls.Add(Me.lblWeekDay6)
        Me.pnWeek.Controls.Add(Me.lblWeekDay2)
        Me.pnWeek.Controls.Add(Me.lblWeekDay1)
        Me.pnWeek.Controls.Add(Me.lblWeekDay3)
        Me.pnWeek.Controls.Add(Me.lblWeekDay0)
        Me.pnWeek.Controls.Add(Me.lblWeekDay4)
        Me.pnWeek.Controls.Add(Me.lblWeekDay5)
        Me.pnWeek.Name = "pnWeek"
        '
        'pnMonthYear
        '
        resources.ApplyResources(Me.pnMonthYear, "pnMonthYear")
        Me.pnMonthYear.BackColor = System.Drawing.Color.DarkGray
        Me.pnMonthYear.Controls.Add(Me.lblMonth)
        Me.pnMonthYear.Controls.Add(Me.buPreviousMonth)
        Me.pnMonthYear.Controls.Add(Me.buNextMonth)
        Me.pnMonthYear.Controls.Add(Me.nudYear)
        Me.pnMonthYear.Controls.Add(Me.lblYear)
        Me.pnMonthYear.Controls.Add(Me.lblDe)
        Me.pnMonthYear.Name = "pnMonthYear"
        '
        'lblMonth
        '
        Me.lblMonth.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblMonth, "lblMonth")
        Me.lblMonth.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblMonth.Name = "lblMonth"
        '
        'buPreviousMonth
        '
        resources.ApplyResources(Me.buPreviousMonth, "buPreviousMonth")
        Me.buPreviousMonth.FlatAppearance.BorderSize = 0
        Me.buPreviousMonth.Name = "buPreviousMonth"
        Me.buPreviousMonth.UseVisualStyleBackColor = True
        '
        'buNextMonth
        '
        resources.ApplyResources(Me.buNextMonth, "buNextMonth")
        Me.buNextMonth.FlatAppearance.BorderSize = 0
        Me.buNextMonth.Name = "buNextMonth"
        Me.buNextMonth.UseVisualStyleBackColor = True
        '
        'nudYear
        '
        Me.nudYear.BackColor = System.Drawing.Color.DarkGray
        resources.ApplyResources(Me.nudYear, "nudYear")
        Me.nudYear.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Value = New Decimal(New Integer() {2007, 0, 0, 0})
        '
        'lblYear
        '
        Me.lblYear.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblYear, "lblYear")
        Me.lblYear.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblYear.Name = "lblYear"
        '
        'lblDe
        '
        resources.ApplyResources(Me.lblDe, "lblDe")
        Me.lblDe.BackColor = System.Drawing.Color.Transparent
        Me.lblDe.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblDe.Name = "lblDe"
        '
        'pnDays
        '
        resources.ApplyResources(Me.pnDays, "pnDays")
        Me.pnDays.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.pnDays.Controls.Add(Me.lblDay07)
        Me.pnDays.Controls.Add(Me.lblDay14)
        Me.pnDays.Controls.Add(Me.lblDay21)
        Me.pnDays.Controls.Add(Me.lblDay28)
        Me.pnDays.Controls.Add(Me.lblDay35)
        Me.pnDays.Controls.Add(Me.lblDay42)
        Me.pnDays.Controls.Add(Me.lblDay02)
        Me.pnDays.Controls.Add(Me.lblDay03)
        Me.pnDays.Controls.Add(Me.lblDay04)
        Me.pnDays.Controls.Add(Me.lblDay05)
        Me.pnDays.Controls.Add(Me.lblDay06)
        Me.pnDays.Controls.Add(Me.lblDay09)
        Me.pnDays.Controls.Add(Me.lblDay10)
        Me.pnDays.Controls.Add(Me.lblDay11)
        Me.pnDays.Controls.Add(Me.lblDay12)
        Me.pnDays.Controls.Add(Me.lblDay13)
        Me.pnDays.Controls.Add(Me.lblDay16)
        Me.pnDays.Controls.Add(Me.lblDay17)
        Me.pnDays.Controls.Add(Me.lblDay18)
        Me.pnDays.Controls.Add(Me.lblDay19)
        Me.pnDays.Controls.Add(Me.lblDay20)
        Me.pnDays.Controls.Add(Me.lblDay23)
        Me.pnDays.Controls.Add(Me.lblDay24)
        Me.pnDays.Controls.Add(Me.lblDay25)
        Me.pnDays.Controls.Add(Me.lblDay26)
        Me.pnDays.Controls.Add(Me.lblDay27)
        Me.pnDays.Controls.Add(Me.lblDay30)
        Me.pnDays.Controls.Add(Me.lblDay31)
        Me.pnDays.Controls.Add(Me.lblDay32)
        Me.pnDays.Controls.Add(Me.lblDay33)
        Me.pnDays.Controls.Add(Me.lblDay34)
        Me.pnDays.Controls.Add(Me.lblDay37)
        Me.pnDays.Controls.Add(Me.lblDay38)
        Me.pnDays.Controls.Add(Me.lblDay39)
        Me.pnDays.Controls.Add(Me.lblDay40)
        Me.pnDays.Controls.Add(Me.lblDay41)
        Me.pnDays.Controls.Add(Me.lblDay08)
        Me.pnDays.Controls.Add(Me.lblDay15)
        Me.pnDays.Controls.Add(Me.lblDay22)
        Me.pnDays.Controls.Add(Me.lblDay36)
        Me.pnDays.Controls.Add(Me.lblDay29)
        Me.pnDays.Controls.Add(Me.lblDay01)
        Me.pnDays.Name = "pnDays"
        '
        'lblDay07
        '
        Me.lblDay07.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay07, "lblDay07")
        Me.lblDay07.Name = "lblDay07"
        '
        'lblDay14
        '
        Me.lblDay14.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay14, "lblDay14")
        Me.lblDay14.Name = "lblDay14"
        '
        'lblDay21
        '
        Me.lblDay21.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay21, "lblDay21")
        Me.lblDay21.Name = "lblDay21"
        '
        'lblDay28
        '
        Me.lblDay28.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay28, "lblDay28")
        Me.lblDay28.Name = "lblDay28"
        '
        'lblDay35
        '
        Me.lblDay35.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay35, "lblDay35")
        Me.lblDay35.Name = "lblDay35"
        '
        'lblDay42
        '
        Me.lblDay42.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay42, "lblDay42")
        Me.lblDay42.Name = "lblDay42"
        '
        'lblDay02
        '
        Me.lblDay02.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay02, "lblDay02")
        Me.lblDay02.Name = "lblDay02"
        '
        'lblDay03
        '
        Me.lblDay03.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay03, "lblDay03")
        Me.lblDay03.Name = "lblDay03"
        '
        'lblDay04
        '
        Me.lblDay04.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay04, "lblDay04")
        Me.lblDay04.Name = "lblDay04"
        '
        'lblDay05
        '
        Me.lblDay05.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay05, "lblDay05")
        Me.lblDay05.Name = "lblDay05"
        '
        'lblDay06
        '
        Me.lblDay06.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay06, "lblDay06")
        Me.lblDay06.Name = "lblDay06"
        '
        'lblDay09
        '
        Me.lblDay09.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay09, "lblDay09")
        Me.lblDay09.Name = "lblDay09"
        '
        'lblDay10
        '
        Me.lblDay10.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay10, "lblDay10")
        Me.lblDay10.Name = "lblDay10"
        '
        'lblDay11
        '
        Me.lblDay11.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay11, "lblDay11")
        Me.lblDay11.Name = "lblDay11"
        '
        'lblDay12
        '
        Me.lblDay12.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay12, "lblDay12")
        Me.lblDay12.Name = "lblDay12"
        '
        'lblDay13
        '
        Me.lblDay13.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay13, "lblDay13")
        Me.lblDay13.Name = "lblDay13"
        '
        'lblDay16
        '
        Me.lblDay16.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay16, "lblDay16")
        Me.lblDay16.Name = "lblDay16"
        '
        'lblDay17
        '
        Me.lblDay17.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay17, "lblDay17")
        Me.lblDay17.Name = "lblDay17"
        '
        'lblDay18
        '
        Me.lblDay18.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay18, "lblDay18")
        Me.lblDay18.Name = "lblDay18"
        '
        'lblDay19
        '
        Me.lblDay19.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay19, "lblDay19")
        Me.lblDay19.Name = "lblDay19"
        '
        'lblDay20
        '
        Me.lblDay20.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay20, "lblDay20")
        Me.lblDay20.Name = "lblDay20"
        '
        'lblDay23
        '
        Me.lblDay23.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay23, "lblDay23")
        Me.lblDay23.Name = "lblDay23"
        '
        'lblDay24
        '
        Me.lblDay24.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay24, "lblDay24")
        Me.lblDay24.Name = "lblDay24"
        '
        'lblDay25
        '
        Me.lblDay25.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay25, "lblDay25")
        Me.lblDay25.Name = "lblDay25"
        '
        'lblDay26
        '
        Me.lblDay26.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay26, "lblDay26")
        Me.lblDay26.Name = "lblDay26"
        '
        'lblDay27
        '
        Me.lblDay27.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay27, "lblDay27")
        Me.lblDay27.Name = "lblDay27"
        '
        'lblDay30
        '
        Me.lblDay30.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay30, "lblDay30")
        Me.lblDay30.Name = "lblDay30"
        '
        'lblDay31
        '
        Me.lblDay31.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay31, "lblDay31")
        Me.lblDay31.Name = "lblDay31"
        '
        'lblDay32
        '
        Me.lblDay32.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay32, "lblDay32")
        Me.lblDay32.Name = "lblDay32"
        '
        'lblDay33
        '
        Me.lblDay33.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay33, "lblDay33")
        Me.lblDay33.Name = "lblDay33"
        '
        'lblDay34
        '
        Me.lblDay34.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay34, "lblDay34")
        Me.lblDay34.Name = "lblDay34"
        '
        'lblDay37
        '
        Me.lblDay37.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay37, "lblDay37")
        Me.lblDay37.Name = "lblDay37"
        '
        'lblDay38
        '
        Me.lblDay38.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay38, "lblDay38")
        Me.lblDay38.Name = "lblDay38"
        '
        'lblDay39
        '
        Me.lblDay39.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay39, "lblDay39")
        Me.lblDay39.Name = "lblDay39"
        '
        'lblDay40
        '
        Me.lblDay40.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay40, "lblDay40")
        Me.lblDay40.Name = "lblDay40"
        '
        'lblDay41
        '
        Me.lblDay41.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay41, "lblDay41")
        Me.lblDay41.Name = "lblDay41"
        '
        'lblDay08
        '
        Me.lblDay08.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay08, "lblDay08")
        Me.lblDay08.Name = "lblDay08"
        '
        'lblDay15
        '
        Me.lblDay15.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay15, "lblDay15")
        Me.lblDay15.Name = "lblDay15"
        '
        'lblDay22
        '
        Me.lblDay22.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay22, "lblDay22")
        Me.lblDay22.Name = "lblDay22"
        '
        'lblDay36
        '
        Me.lblDay36.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay36, "lblDay36")
        Me.lblDay36.Name = "lblDay36"
        '
        'lblDay29
        '
        Me.lblDay29.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay29, "lblDay29")
        Me.lblDay29.Name = "lblDay29"
        '
        'lblDay01
        '
        Me.lblDay01.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.lblDay01, "lblDay01")
        Me.lblDay01.Name = "lblDay01"
        '
        'lblToday
        '
        Me.lblToday.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblToday, "lblToday")
        Me.lblToday.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblToday.Name = "lblToday"
        '
        'buCancel
        '
        Me.buCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buCancel.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.buCancel, "buCancel")
        Me.buCancel.Name = "buCancel"
        Me.buCancel.UseVisualStyleBackColor = True
        '
        'MyDateTimeFrm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lblToday)
        Me.Controls.Add(Me.pnWeek)
        Me.Controls.Add(Me.pnMonthYear)
        Me.Controls.Add(Me.pnDays)
        Me.Controls.Add(Me.buCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "MyDateTimeFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.pnWeek.ResumeLayout(False)
        Me.pnMonthYear.ResumeLayout(False)
        Me.pnMonthYear.PerformLayout()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnDays.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblWeekDay1 As System.Windows.Forms.Label
    Friend WithEvents lblWeekDay2 As System.Windows.Forms.Label
    Friend WithEvents lblWeekDay3 As System.Windows.Forms.Label
    Friend WithEvents lblWeekDay4 As System.Windows.Forms.Label
    Friend WithEvents lblWeekDay5 As System.Windows.Forms.Label
    Friend WithEvents lblWeekDay6 As System.Windows.Forms.Label
    Friend WithEvents lblWeekDay0 As System.Windows.Forms.Label
    Friend WithEvents pnWeek As System.Windows.Forms.Panel
    Friend WithEvents pnMonthYear As System.Windows.Forms.Panel
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents buPreviousMonth As System.Windows.Forms.Button
    Friend WithEvents buNextMonth As System.Windows.Forms.Button
    Friend WithEvents pnDays As System.Windows.Forms.Panel
    Friend WithEvents lblDay01 As System.Windows.Forms.Label
    Friend WithEvents lblDay02 As System.Windows.Forms.Label
    Friend WithEvents lblDay03 As System.Windows.Forms.Label
    Friend WithEvents lblDay04 As System.Windows.Forms.Label
    Friend WithEvents lblDay05 As System.Windows.Forms.Label
    Friend WithEvents lblDay06 As System.Windows.Forms.Label
    Friend WithEvents lblDay07 As System.Windows.Forms.Label
    Friend WithEvents lblDay08 As System.Windows.Forms.Label
    Friend WithEvents lblDay09 As System.Windows.Forms.Label
    Friend WithEvents lblDay10 As System.Windows.Forms.Label
    Friend WithEvents lblDay11 As System.Windows.Forms.Label
    Friend WithEvents lblDay12 As System.Windows.Forms.Label
    Friend WithEvents lblDay13 As System.Windows.Forms.Label
    Friend WithEvents lblDay14 As System.Windows.Forms.Label
    Friend WithEvents lblDay15 As System.Windows.Forms.Label
    Friend WithEvents lblDay16 As System.Windows.Forms.Label
    Friend WithEvents lblDay17 As System.Windows.Forms.Label
    Friend WithEvents lblDay18 As System.Windows.Forms.Label
    Friend WithEvents lblDay19 As System.Windows.Forms.Label
    Friend WithEvents lblDay20 As System.Windows.Forms.Label
    Friend WithEvents lblDay21 As System.Windows.Forms.Label
    Friend WithEvents lblDay22 As System.Windows.Forms.Label
    Friend WithEvents lblDay23 As System.Windows.Forms.Label
    Friend WithEvents lblDay24 As System.Windows.Forms.Label
    Friend WithEvents lblDay25 As System.Windows.Forms.Label
    Friend WithEvents lblDay26 As System.Windows.Forms.Label
    Friend WithEvents lblDay27 As System.Windows.Forms.Label
    Friend WithEvents lblDay28 As System.Windows.Forms.Label
    Friend WithEvents lblDay29 As System.Windows.Forms.Label
    Friend WithEvents lblDay30 As System.Windows.Forms.Label
    Friend WithEvents lblDay31 As System.Windows.Forms.Label
    Friend WithEvents lblDay32 As System.Windows.Forms.Label
    Friend WithEvents lblDay33 As System.Windows.Forms.Label
    Friend WithEvents lblDay34 As System.Windows.Forms.Label
    Friend WithEvents lblDay35 As System.Windows.Forms.Label
    Friend WithEvents lblDay36 As System.Windows.Forms.Label
    Friend WithEvents lblDay37 As System.Windows.Forms.Label
    Friend WithEvents lblDay38 As System.Windows.Forms.Label
    Friend WithEvents lblDay39 As System.Windows.Forms.Label
    Friend WithEvents lblDay40 As System.Windows.Forms.Label
    Friend WithEvents lblDay41 As System.Windows.Forms.Label
    Friend WithEvents lblDay42 As System.Windows.Forms.Label
    Friend WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents lblDe As System.Windows.Forms.Label
    Friend WithEvents lblToday As System.Windows.Forms.Label
    Friend WithEvents buCancel As System.Windows.Forms.Button
End Class
