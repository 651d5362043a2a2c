' Pop-up month calendar that lets the user pick a date for a MyDateTimeLbl and writes the choice
' back to it. ShowAndReturnDate positions and shows the form and remembers the target label. Each
' navigation path (month menu, arrow buttons, year box, Today label, day cells) ends in
' SetValidDate, which applies offsets, clamps to the month end and to MinDateValue, raises the
' cancellable DateValueChanged and then redraws through LoadDate. LoadDate fills 42 day labels in
' Monday-first rows and stores each cell's date in its Tag for the click handlers. Closing is
' cancelled and turned into hiding, so the same instance can be shown again.
Imports System.Drawing.Drawing2D
Imports System.Drawing

<Serializable()> _
Public Class MyDateTimeFrm

#Region "Declaracións"
    ''' <summary>
    ''' Current selection. It changes only after DateValueChanged has been raised and not cancelled,
    ''' so handlers reading DateValue during the event still see the previous date.
    ''' </summary>
    Private dSelected As Date = Now
    ''' <summary>
    ''' CDate(Nothing) yields the default Date (1 January of year 1), so by default no day is struck
    ''' out as too early.
    ''' </summary>
    Private dMinimum As Date = CDate(Nothing)
    ''' <summary>
    ''' Last UI language whose resources were applied. It starts as Nothing, so the first
    ''' ChangeUiCulture always applies them.
    ''' </summary>
    Private strCulture As String = Nothing
    Private cBackSelectedDay As Color = Color.LightGray
    Private cForeSelectedDay As Color = Color.Black
    Private bPaintSundayDays As Boolean = True
    ''' <summary>
    ''' Label that receives the picked date. It is set by ShowAndReturnDate and written by
    ''' lblDays_Click.
    ''' </summary>
    Private ctrlWhere As MyDateTimeLbl
#End Region

#Region "Constructor"

    Public Sub New()

        ' Esta chamada é requirida polo Deseñador
        InitializeComponent()

        ' SetValidDate then sets the month and year labels, the year box and the 42-cell grid for
        ' today, before the form is ever shown.
        dSelected = Now

        ' Engade calquera inicialización despois da chamada a InitializeComponent().
        SetValidDate()
    End Sub

#End Region

#Region "Definir Eventos"

    Public Event DateValueChanged(sender As Object, ByRef Cancel As Boolean)
    Public Event OnHide()

#End Region

#Region "Propiedades"

    Public Property PaintSundayDays() As Boolean
        Get
            Return bPaintSundayDays
        End Get
        Set(ByVal Value As Boolean)
            bPaintSundayDays = Value
        End Set
    End Property

    Public Property BackColorMonthAndYear() As Color
        Get
            Return pnMonthYear.BackColor
        End Get
        Set(ByVal Value As Color)
            pnMonthYear.BackColor = Value
            ' The year box overlays the month/year panel when visible, so it gets the same
            ' background.
            nudYear.BackColor = Value
        End Set
    End Property

    Public Property ForeColorMonthAndYear() As Color
        Get
            Return pnMonthYear.ForeColor
        End Get
        Set(ByVal Value As Color)
            pnMonthYear.ForeColor = Value
            Dim ctr As Control
            For Each ctr In pnMonthYear.Controls
                ctr.ForeColor = Value
            Next
        End Set
    End Property

    Public Property BackColorWeekDays() As Color
        Get
            Return pnWeek.BackColor
        End Get
        Set(ByVal Value As Color)
            pnWeek.BackColor = Value
        End Set
    End Property

    Public Property ForeColorWeekDays() As Color
        Get
            Return pnWeek.ForeColor
        End Get
        Set(ByVal Value As Color)
            pnWeek.ForeColor = Value
            Dim ctr As Control
            For Each ctr In pnWeek.Controls
                ctr.ForeColor = Value
            Next
        End Set
    End Property

    Public Property BackColorDays() As Color
        Get
            Return pnDays.BackColor
        End Get
        Set(ByVal Value As Color)
            pnDays.BackColor = Value
        End Set
    End Property

    Public Property ForeColorDays() As Color
        Get
            Return pnDays.ForeColor
        End Get
        Set(ByVal Value As Color)
            pnDays.ForeColor = Value
            Dim ctr As Control
            For Each ctr In pnDays.Controls
                ' The last two characters of a cell name give its position 01..42. Because
                ' LoadDate always starts the grid on a Monday, positions divisible by 7 (7, 14 …
                ' 42) are the Sunday column. With PaintSundayDays on, those cells are skipped so
                ' their red colour stays.
                If Utils.SafeCInt(ctr.Name.Substring(ctr.Name.Length - 2)) Mod 7 > 0 AndAlso bPaintSundayDays = True Then
                ElseIf bPaintSundayDays = True Then
                    Continue For
                End If
                ' Only cells whose Tag date falls in the shown month (lblMonth.Tag holds its
                ' number) take the new colour; leading and trailing days keep their grey shades.
                If ctr.Tag.Month = lblMonth.Tag Then
                    ctr.ForeColor = Value
                End If
            Next
        End Set
    End Property

    Public Property BackColorSelectedDay() As Color
        Get
            Return cBackSelectedDay
        End Get
        Set(ByVal Value As Color)
            cBackSelectedDay = Value
        End Set
    End Property

    Public Property ForeColorSelectedDay() As Color
        Get
            Return cForeSelectedDay
        End Get
        Set(ByVal Value As Color)
            cForeSelectedDay = Value
        End Set
    End Property

    Public Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As Color)
            MyBase.BackColor = Value
            lblToday.BackColor = Value
        End Set
    End Property

    Public Overrides Property ForeColor() As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal Value As Color)
            MyBase.ForeColor = Value
            lblToday.ForeColor = Value
        End Set
    End Property

    Public Property DateValue() As Date
        Get
            Return dSelected
        End Get
        Set(ByVal Value As Date)
            dSelected = Value
            SetValidDate()
        End Set
    End Property

    Public Property MinDateValue() As Date
        Get
            Return dMinimum
        End Get
        Set(ByVal Value As Date)
            ' The grid is redrawn only when the calendar day changes, because the strike-out marks
            ' depend on the date part alone.
            If dMinimum.Date <> Value.Date Then
                dMinimum = Value
                LoadDate()
            Else
                dMinimum = Value
            End If
            ' dSelected is not moved here. If the shown year is below the new minimum,
            ' NumericUpDown raises its Value, and nudYear_ValueChanged then moves the selection by
            ' the year difference.
            nudYear.Minimum = dMinimum.Year
        End Set
    End Property

#End Region

#Region "Metodos"
#Region "Publicos"

    ''' <summary>
    ''' The owner is the label's form, so the pop-up stays with it. The location is computed from
    ''' the two reference points before Show, and ctrlWhere is assigned only afterwards; a day click
    ''' writes the date back to that label.
    ''' </summary>
    Public Sub ShowAndReturnDate(ByVal ctrl As MyDateTimeLbl, ByVal ptReferenceDown As Point, ByVal ptReferenceUp As Point)
        Owner = ctrl.FindForm
        TopMost = True
        Me.Location = GetGoodLocation(ptReferenceDown, ptReferenceUp)
        ChangeUiCulture()
        Show()
        ctrlWhere = ctrl
    End Sub

    Public Sub ChangeUiCulture()
        ' Resources are reapplied only when the two-letter UI language differs from the last one
        ' applied.
        If (strCulture <> My.Application.UICulture.TwoLetterISOLanguageName) Then
            'resources of the form
            ApplyResources(New System.ComponentModel.ComponentResourceManager(GetType(MyDateTimeFrm)), Me)
            strCulture = My.Application.UICulture.TwoLetterISOLanguageName
        End If
        lblToday.Text = ZenviTro.Utils.TranslateDate(Now, False, True)
        ' Runs after the resources, so the month, year and day texts come from the current
        ' selection and not from resource defaults.
        SetValidDate()
    End Sub
#End Region
#Region "Privados"

#Region "resources"
    ''' <summary>
    ''' Walks the control tree depth-first so nested panels such as pnDays also get localised
    ''' properties, each looked up by control name.
    ''' </summary>
    Private Sub ApplyResources(ByVal rso As System.ComponentModel.ComponentResourceManager, ByVal ctrlPai As Control)
        For Each ctrl As Control In ctrlPai.Controls
            rso.ApplyResources(ctrl, ctrl.Name)
            If ctrl.Controls IsNot Nothing AndAlso ctrl.Controls.Count > 0 Then ApplyResources(rso, ctrl)
        Next
    End Sub
#End Region
#Region "Eventos"

#Region "Mes"

    Private Sub lblMonth_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMonth.MouseClick
        nudYear.Visible = False
        Dim objContextMenu As New System.Windows.Forms.ContextMenu

        Dim mi As System.Windows.Forms.MenuItem
        ' Index 0 of GalicianMonths is not offered; SetValidDate indexes the same array by Month
        ' 1–12. A month is listed only if its last day is on or after MinDateValue in the year
        ' shown in the year box.
        For i As Integer = 1 To Utils.GalicianMonths.Length - 1
            If dMinimum.Date <= Utils.LastDay(New Date(CInt(nudYear.Value), i, 1)).Date Then
                mi = New System.Windows.Forms.MenuItem(Utils.GalicianMonths(i), New System.EventHandler(AddressOf cmMonth_Click))
                mi.Name = "cm" & Utils.GalicianMonths(i) & "_" & CStr(i)
                mi.Tag = i
                objContextMenu.MenuItems.Add(mi)
            End If
        Next

        If objContextMenu.MenuItems Is Nothing OrElse objContextMenu.MenuItems.Count > 0 Then
            objContextMenu.Show(lblMonth, e.Location)
        End If
    End Sub

    Private Sub cmMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) 'Cambiar o mes
        nudYear.Visible = False
        ' The chosen month becomes an offset from the current month, so SetValidDate's clamping
        ' applies. For example, with 31 Jan selected, picking item 4 gives offset 3, and AddMonths
        ' yields 30 Apr.
        SetValidDate(0, sender.Tag - dSelected.Month) 'Cambiar el días del mes y del año
    End Sub

    Private Sub buNextMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buNextMonth.Click 'Avanzar mes 
        nudYear.Visible = False
        SetValidDate(0, 1) 'Cambiar el días del mes y del año
    End Sub

    Private Sub buPreviousMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buPreviousMonth.Click 'Retroceder mes
        nudYear.Visible = False
        SetValidDate(0, -1) 'Cambiar el días del mes y del año
    End Sub

#End Region
#Region "Ano"
    Private Sub lblYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblYear.Click 'Cambiar ano
        ' The year box is hidden by default and appears over the year label; its VisibleChanged
        ' handler sets the stacking order.
        nudYear.Visible = True
        nudYear.Focus()
    End Sub

    Private Sub nudYear_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudYear.ValueChanged 'erro cando non está no medio
        ' Applies only the year difference. For example, with 29 Feb 2024 selected, entering 2023
        ' gives offset −1, and AddYears yields 28 Feb 2023. SetValidDate also writes
        ' nudYear.Value, which re-enters here with a zero difference because dSelected is already
        ' updated.
        SetValidDate(0, 0, nudYear.Value - dSelected.Year) 'Cambiar el días, Mes y del año
    End Sub
#End Region
#Region "Days"

    Private Sub lblDays_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay01.DoubleClick, lblDay02.DoubleClick, lblDay03.DoubleClick, lblDay04.DoubleClick, lblDay05.DoubleClick, lblDay06.DoubleClick, lblDay07.DoubleClick, lblDay08.DoubleClick, lblDay09.DoubleClick, lblDay10.DoubleClick, lblDay11.DoubleClick, lblDay12.DoubleClick, lblDay13.DoubleClick, lblDay14.DoubleClick, lblDay15.DoubleClick, lblDay16.DoubleClick, lblDay17.DoubleClick, lblDay18.DoubleClick, lblDay19.DoubleClick, lblDay20.DoubleClick, lblDay21.DoubleClick, lblDay22.DoubleClick, lblDay23.DoubleClick, lblDay24.DoubleClick, lblDay25.DoubleClick, lblDay26.DoubleClick, lblDay27.DoubleClick, lblDay28.DoubleClick, lblDay29.DoubleClick, lblDay30.DoubleClick, lblDay31.DoubleClick, lblDay32.DoubleClick, lblDay33.DoubleClick, lblDay34.DoubleClick, lblDay35.DoubleClick, lblDay36.DoubleClick, lblDay37.DoubleClick, lblDay38.DoubleClick, lblDay39.DoubleClick, lblDay40.DoubleClick, lblDay41.DoubleClick, lblDay42.DoubleClick
        ' WinForms raises Click before DoubleClick, so the date has already been applied when the
        ' form hides.
        Me.Hide()
    End Sub

    Private Sub lblDays_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay01.Click, lblDay02.Click, lblDay03.Click, lblDay04.Click, lblDay05.Click, lblDay06.Click, lblDay07.Click, lblDay08.Click, lblDay09.Click, lblDay10.Click, lblDay11.Click, lblDay12.Click, lblDay13.Click, lblDay14.Click, lblDay15.Click, lblDay16.Click, lblDay17.Click, lblDay18.Click, lblDay19.Click, lblDay20.Click, lblDay21.Click, lblDay22.Click, lblDay23.Click, lblDay24.Click, lblDay25.Click, lblDay26.Click, lblDay27.Click, lblDay28.Click, lblDay29.Click, lblDay30.Click, lblDay31.Click, lblDay32.Click, lblDay33.Click, lblDay34.Click, lblDay35.Click, lblDay36.Click, lblDay37.Click, lblDay38.Click, lblDay39.Click, lblDay40.Click, lblDay41.Click, lblDay42.Click
        nudYear.Visible = False
        ' LoadDate strikes out days before MinDateValue, and that font style is what marks a cell
        ' as not selectable.
        If DirectCast(sender, Label).Font.Strikeout = True Then Return
        ' LoadDate stores the cell's date in Tag. A leading or trailing cell therefore selects a
        ' day in the adjacent month, and the grid is redrawn for that month.
        Dim dClicked As Date = sender.tag
        Dim bStopDate As Boolean = False
        If dClicked.Date <> dSelected.Date Then 'AI CAMBIOS
            RaiseEvent DateValueChanged(Me, bStopDate)
        End If
        If bStopDate = True Then Return
        dSelected = dClicked

        Dim ctrl As Control
        For Each ctrl In pnDays.Controls
            If ctrl.GetType Is GetType(Label) Then
                If ctrl Is sender Then
                    ctrl.BackColor = BackColorSelectedDay
                    ctrl.ForeColor = ForeColorSelectedDay
                Else
                    ctrl.BackColor = BackColorDays
                    ctrl.ForeColor = ForeColorDays
                End If
            End If
        Next

        ' With zero offsets the event is not raised again, unless the minimum clamp moves the
        ' date. This call redraws the grid and the month and year labels.
        SetValidDate()
        ctrlWhere.DateValue = dSelected
    End Sub

#End Region
#Region "function"

    ''' <summary>
    ''' Order: add days, then months, then years; clamp to the end of the target month; clamp up to
    ''' MinDateValue; raise DateValueChanged; update the labels; redraw. For example, with a minimum
    ''' of 15 Mar 2024, a target of 10 Mar 2024 becomes 15 Mar 2024.
    ''' </summary>
    Private Sub SetValidDate(Optional ByVal iAddDays As Integer = 0, Optional ByVal iAddMonths As Integer = 0, Optional ByVal iAddYears As Integer = 0)
        Dim dTemporal As Date
        Dim dLastDayOfMonth As Date
        Dim dTarget As Date
        dTemporal = dSelected.AddDays(iAddDays)
        dTarget = dTemporal.AddMonths(iAddMonths).AddYears(iAddYears)
        dLastDayOfMonth = Utils.LastDay(Utils.FirstDay(dTarget))
        If dTarget.Date > dLastDayOfMonth.Date Then
            dTemporal = dLastDayOfMonth
        Else
            dTemporal = dTarget
        End If

        ' Raising the date to the minimum also keeps its year at or above nudYear.Minimum, which
        ' MinDateValue sets to the minimum's year, before the year is written to nudYear.Value
        ' below.
        dTemporal = IIf(dMinimum.Date > dTemporal.Date, dMinimum, dTemporal)

        Dim bStopDate As Boolean = False
        If dTemporal.Date <> dSelected.Date Then 'AI CAMBIOS
            RaiseEvent DateValueChanged(Me, bStopDate)
        End If

        ' If a handler cancels, the function returns before any label or grid update, so the
        ' display keeps the previous date.
        If bStopDate = True Then Return

        dSelected = dTemporal

        lblMonth.Text = Utils.GalicianMonths(dSelected.Month)
        lblMonth.Tag = dSelected.Month
        lblYear.Text = dSelected.Year
        nudYear.Value = dSelected.Year

        LoadDate()
    End Sub

    ''' <summary>
    ''' Fills the 42 labels lblDay01..lblDay42 (six rows of seven, Monday first) with consecutive
    ''' dates, starting on the Monday on or before the 1st.
    ''' </summary>
    Private Sub LoadDate()
        Dim iMonthDays As Integer = Date.DaysInMonth(dSelected.Year, dSelected.Month)
        Dim iDayStart As Integer = Utils.FirstDay(dSelected).DayOfWeek
        Dim iDayEnd As Integer = Utils.LastDay(dSelected).DayOfWeek
        ' DayOfWeek numbers Sunday as 0. Mapping it to 7 gives Monday = 1 … Sunday = 7, which
        ' matches the grid's columns.
        iDayStart = IIf(iDayStart = 0, 7, iDayStart)
        iDayEnd = IIf(iDayEnd = 0, 7, iDayEnd)
        ' The first row holds 8 − iDayStart days of the month and the last row holds iDayEnd; the
        ' rest fill whole weeks. For March 2024 (31 days, Friday 1st = 5, Sunday 31st = 7): (31 −
        ' 10) / 7 + 2 = 5 rows.
        Dim iWeeks As Integer = CInt(((iMonthDays - (8 - iDayStart + iDayEnd)) / 7) + 2)
        ' For March 2024: 1 Mar + (1 − 5) = Monday 26 Feb.
        Dim dCell As Date = Utils.FirstDay(dSelected).AddDays(1 - iDayStart)
        ' When the month would fill the top row exactly (4 rows, or 5 rows starting on a Monday),
        ' the grid starts a week earlier, so the top row shows the previous month. For example,
        ' February 2021 starts on Monday the 1st and has 4 rows, so the grid begins on 25 Jan.
        If iWeeks = 4 Or (iDayStart = 1 And iWeeks = 5) Then dCell = Utils.FirstDay(dSelected).AddDays(-7)
        For iDia As Integer = 1 To 42
            Dim lbl As Control
            Try
                ' Builds a two-digit name: Space pads to width 2 and the spaces become zeros, so 7
                ' becomes lblDay07. The string lookup returns Nothing when no control has that
                ' name, which ends the fill.
                lbl = pnDays.Controls.Item("lblDay" & Space(2 - Len(iDia.ToString)).Replace(" ", "0") & iDia)
                If lbl IsNot Nothing Then
                    lbl.Text = dCell.Day
                    lbl.Font = New Font(lbl.Font, IIf(dMinimum.Date <= dCell.Date, FontStyle.Regular, FontStyle.Strikeout))
                    lbl.Tag = dCell.Date
                    ' In-month days use ForeColorDays, or red on Sundays when PaintSundayDays is
                    ' on. Days of the previous or next month use dark grey, or light red on
                    ' Sundays.
                    If dCell.Date >= Utils.FirstDay(dSelected).Date Then
                        If dCell.Date <= Utils.LastDay(dSelected).Date Then
                            If dCell.DayOfWeek > 0 Or Not bPaintSundayDays Then
                                lbl.ForeColor = ForeColorDays
                            Else
                                lbl.ForeColor = Color.Red
                            End If
                        Else
                            If dCell.DayOfWeek > 0 Or Not bPaintSundayDays Then
                                lbl.ForeColor = Color.DarkGray
                            Else
                                lbl.ForeColor = Color.FromArgb(255, 150, 150)
                            End If
                        End If
                    Else
                        If dCell.DayOfWeek > 0 Or Not bPaintSundayDays Then
                            lbl.ForeColor = Color.DarkGray
                        Else
                            lbl.ForeColor = Color.FromArgb(255, 150, 150)
                        End If
                    End If

                    ' The selected day's colours override the colours chosen above.
                    If dCell.Date = dSelected.Date Then
                        lbl.BackColor = BackColorSelectedDay
                        lbl.ForeColor = ForeColorSelectedDay
                    Else
                        lbl.BackColor = Color.Transparent
                    End If
                Else
                    Exit For
                End If

            Catch ex As Exception
                Console.WriteLine("Cargando o calendario: " & ex.Message)
                Exit For
            End Try

            dCell = dCell.AddDays(1)
        Next
    End Sub

#End Region
#Region "Today"
    Private Sub lblToday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblToday.Click
        nudYear.Visible = False
        ' Today cannot be chosen when it is before MinDateValue.
        If Now.Date.Date < dMinimum.Date Then Return
        Dim bStopDate As Boolean = False
        ' The event is raised here because SetValidDate compares against dSelected, which is set
        ' to Now before it runs, so it would not raise the event itself.
        If Now.Date <> dSelected.Date Then RaiseEvent DateValueChanged(Me, bStopDate)
        If bStopDate = True Then Return
        dSelected = Now
        SetValidDate()
    End Sub
#End Region
#Region "forms"
    Private Sub nudYear_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudYear.LostFocus, nudYear.Leave 'Cambiar o estado do numericUpDown
        nudYear.Visible = False
    End Sub

    ''' <summary>
    ''' Clicking outside the pop-up hides it and notifies listeners through OnHide. buCancel hides
    ''' without raising OnHide.
    ''' </summary>
    Private Sub MyDateTimeFrm_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate 'Hide cando a fornula pérdese o foco
        nudYear.Visible = False
        Me.Hide()
        RaiseEvent OnHide()
    End Sub

    Private Sub MyDateTimeFrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblToday.Text = Utils.TranslateDate(Now, False, True)
        ChangeUiCulture()
    End Sub

    Private Sub MyDateTimefrm_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Leave 'Hide con Alt + Tab do PC
        nudYear.Visible = False
        Me.Hide()
        RaiseEvent OnHide()
    End Sub

    ''' <summary>
    ''' The year box and the year labels share the same spot; bringing the visible one to the front
    ''' keeps it clickable.
    ''' </summary>
    Private Sub nudYear_VisibleChanged(sender As Object, e As System.EventArgs) Handles nudYear.VisibleChanged
        If nudYear.Visible = True Then
            nudYear.BringToFront()
        Else
            lblDe.BringToFront()
            lblYear.BringToFront()
        End If
    End Sub

    Private Sub buCancel_Click(sender As System.Object, e As System.EventArgs) Handles buCancel.Click
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Clamps the point to non-negative coordinates and to the right edge of the primary screen's
    ''' working area. If the form would overflow the bottom, it is placed above the reference
    ''' instead. For example, with a working area 1040 high, a form 250 high and a lower point at Y
    ''' 900 (900 + 250 &gt; 1040), Y becomes ptReferenceUp.Y − 250.
    ''' </summary>
    Private Function GetGoodLocation(ByVal ptReferenceDown As Point, ByVal ptReferenceUp As Point) As Point
        Dim ptRet As Point = ptReferenceDown

        If ptRet.X < 0 Then ptRet.X = 0
        If ptRet.Y < 0 Then ptRet.Y = 0
        If ptRet.X + Me.Width - My.Computer.Screen.WorkingArea.X > My.Computer.Screen.WorkingArea.Width Then
            ptRet.X = My.Computer.Screen.WorkingArea.Width - Me.Width + My.Computer.Screen.WorkingArea.X
        End If

        If ptRet.Y + Me.Height - My.Computer.Screen.WorkingArea.Y > My.Computer.Screen.WorkingArea.Height Then
            ptRet.Y = ptReferenceUp.Y - Me.Height
        End If
        Return ptRet
    End Function

    Private Sub MyDateTimeFrm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is always cancelled and the form is only hidden, so ShowAndReturnDate can show
        ' the same instance again with its state intact.
        e.Cancel = True
        Me.Hide()
    End Sub

#End Region

#End Region
#End Region
#End Region

End Class
