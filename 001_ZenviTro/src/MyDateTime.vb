''' <summary>
''' A calendar control that holds one selected date (dSelected), never earlier than an optional
''' minimum (dMininum), and shows it three ways: a header text, a month/year bar and a Monday-first
''' grid of 42 day labels. Each path that changes the selection ends in SetValidDate. SetValidDate
''' applies any day/month/year offset, clamps the result to the minimum, raises DateValueChanged so
''' a handler can veto the change, and then redraws the grid through LoadDate. Handlers run before
''' dSelected is updated, so DateValue still returns the old date inside them. Each day label's Tag
''' holds its date, and lblMonth.Tag holds the shown month number; the click handler and the
''' ForeColorDays setter read these back.
''' </summary>
<Serializable()> _
Public Class MyDateTime

    Private dSelected As DateTime = Now
    Private dMininum As DateTime = DateTime.MinValue
    ''' <summary>
    ''' Two-letter UI language of the resources last applied by ChangeUiCulture, so the resources
    ''' are re-applied only when the language actually changes.
    ''' </summary>
    Private strCulture As String = Nothing
    Private cBackSelectedDay As Color = Color.LightGray
    Private cForeSelectedDay As Color = Color.Black
    Private bPaintSundayDays As Boolean = True

    ''' <summary>
    ''' Cancel is passed ByRef; a handler that sets it to True stops the new date from being stored
    ''' or shown.
    ''' </summary>
    Public Event DateValueChanged(ByVal sender As Object, ByRef Cancel As Boolean)

    Public Sub New()
        InitializeComponent()
        dSelected = Now
        SetValidDate()
    End Sub

#Region " Public Properties "

    Public Property PaintSundayDays() As Boolean
        Get
            Return bPaintSundayDays
        End Get
        Set(ByVal value As Boolean)
            bPaintSundayDays = value
        End Set
    End Property

#Region " Encabezado "
    Public Property BackColorInfoDate() As Color
        Get
            Return txDate.BackColor
        End Get
        Set(ByVal value As Color)
            txDate.BackColor = value
        End Set
    End Property

    Public Property ForeColorInfoDate() As Color
        Get
            Return txDate.ForeColor
        End Get
        Set(ByVal value As Color)
            txDate.ForeColor = value
        End Set
    End Property

#End Region

#Region " Mes e ano "

    Public Property BackColorMonthAndYear() As Color
        Get
            Return pnMonthYear.BackColor
        End Get
        Set(ByVal value As Color)
            pnMonthYear.BackColor = value
        End Set
    End Property

    Public Property ForeColorMonthAndYear() As Color
        Get
            Return pnMonthYear.ForeColor
        End Get
        Set(ByVal value As Color)
            pnMonthYear.ForeColor = value
            Dim c As Control
            For Each c In pnMonthYear.Controls
                c.ForeColor = value
            Next
        End Set
    End Property
#End Region

#Region " Semana "

    Public Property BackColorWeekDays() As Color
        Get
            Return pnWeek.BackColor
        End Get
        Set(ByVal value As Color)
            pnWeek.BackColor = value
        End Set
    End Property

    Public Property ForeColorWeekDays() As Color
        Get
            Return pnWeek.ForeColor
        End Get
        Set(ByVal value As Color)
            pnWeek.ForeColor = value
            Dim c As Control
            For Each c In pnWeek.Controls
                c.ForeColor = value
            Next
        End Set
    End Property
#End Region

#Region " Datas "
    Public Property BackColorDays() As Color
        Get
            Return pnDays.BackColor
        End Get
        Set(ByVal value As Color)
            pnDays.BackColor = value
        End Set
    End Property

    Public Property ForeColorDays() As Color
        Get
            Return pnDays.ForeColor
        End Get
        Set(ByVal value As Color)
            pnDays.ForeColor = value
            Dim c As Control
            For Each c In pnDays.Controls
                ' Labels are named lblDay01..lblDay42 in a Monday-first grid, so index mod 7 = 0
                ' (07, 14, ...) is a Sunday column; those keep their red colour while Sundays are
                ' painted, and all other labels fall through.
                If Utils.SafeCInt(c.Name.Substring(c.Name.Length - 2)) Mod 7 > 0 AndAlso _
                    bPaintSundayDays Then
                ElseIf bPaintSundayDays Then
                    Continue For
                End If

                ' Only days of the shown month take the new colour; the greyed days of the
                ' adjacent months keep theirs.
                If c.Tag.Month = lblMonth.Tag Then
                    c.ForeColor = value
                End If
            Next
        End Set
    End Property
    Public Property BackColorSelectedDay() As Color
        Get
            Return cBackSelectedDay
        End Get
        Set(ByVal value As Color)
            cBackSelectedDay = value
        End Set
    End Property

    Public Property ForeColorSelectedDay() As Color
        Get
            Return cForeSelectedDay
        End Get
        Set(ByVal value As Color)
            cForeSelectedDay = value
        End Set
    End Property

#End Region

    Public Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            MyBase.BackColor = value
            lblToday.BackColor = value
        End Set
    End Property


    Public Overrides Property ForeColor() As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal value As Color)
            MyBase.ForeColor = value
            lblToday.ForeColor = value
        End Set
    End Property

    Public Property DateValue() As DateTime
        Get
            Return dSelected
        End Get
        Set(ByVal value As DateTime)
            ' The date is stored before SetValidDate runs, so SetValidDate raises DateValueChanged
            ' only if clamping to the minimum moves the date, and a cancel there leaves the
            ' unclamped value in dSelected.
            dSelected = value
            SetValidDate()
        End Set
    End Property

    Public Property MinDateValue() As DateTime
        Get
            Return dMininum
        End Get
        Set(ByVal value As DateTime)
            ' Only a change of the date part redraws the grid, so that strike-out marks follow the
            ' new minimum; the selection itself is clamped on the next SetValidDate call.
            If dMininum.Date <> value.Date Then
                dMininum = value
                LoadDate()
            Else
                dMininum = value
            End If
            ' Keeps the year spinner from going below the minimum's year.
            nudYear.Minimum = dMininum.Year
        End Set
    End Property
#End Region

    Public Sub ChangeUiCulture()
        If strCulture <> My.Application.UICulture.TwoLetterISOLanguageName Then
            ApplyResources(New System.ComponentModel.ComponentResourceManager(GetType(MyDateTimeFrm)), Me)
            strCulture = My.Application.UICulture.TwoLetterISOLanguageName
        End If

        lblToday.Text = Utils.TranslateDate(Now, False, True)
        SetValidDate()
    End Sub

    Private Sub ApplyResources(ByVal rso As System.ComponentModel.ComponentResourceManager, ByVal ctrlPai As Control)
        Dim objCtrl As Control
        ' Recurses into child containers so that nested labels and buttons get their localized
        ' text by control name.
        For Each objCtrl In ctrlPai.Controls
            rso.ApplyResources(objCtrl, objCtrl.Name)
            If Not objCtrl.Controls Is Nothing AndAlso _
                   objCtrl.Controls.Count > 0 Then
                ApplyResources(rso, objCtrl)
            End If
        Next
    End Sub

    Private Sub lblMonth_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMonth.MouseClick
        Me.nudYear.Visible = False
        Dim m As Integer, cm As MenuItem, c As New ContextMenu
        Dim strMeses() As String = Utils.GalicianMonths
        ' The loop starts at index 1 so that array index m is also the month number m, which goes
        ' into the item's Tag.
        For m = 1 To strMeses.Length - 1
            ' A month is offered only if its last day, in the year currently in the spinner, is
            ' not before the minimum date.
            If dMininum.Date <= _
                Utils.LastDay(New Date(CInt(nudYear.Value), m, 1)).Date Then
                cm = New MenuItem(strMeses(m), AddressOf cmMonth_Click)
                cm.Name = "cm" & strMeses(m) & "_" & m
                cm.Tag = m
                c.MenuItems.Add(cm)
            End If
        Next

        ' An empty menu, where every month of that year is before the minimum, is not shown.
        If c.MenuItems Is Nothing OrElse c.MenuItems.Count > 0 Then
            c.Show(lblMonth, e.Location)
        End If
    End Sub

    Private Sub cmMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.nudYear.Visible = False
        ' Converts the chosen month into an offset from the current month; for example, choosing 2
        ' while on 31 March gives -1, and AddMonths yields 28 or 29 February.
        Me.SetValidDate(, sender.Tag - dSelected.Month)
    End Sub

    Private Sub buNextMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buNextMonth.Click
        Me.nudYear.Visible = False
        SetValidDate(, 1)
    End Sub

    Private Sub buPreviousMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buPreviousMonth.Click
        Me.nudYear.Visible = False
        SetValidDate(, -1)
    End Sub

    Private Sub lblYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblYear.Click
        Me.nudYear.Visible = True
        Me.nudYear.Focus()
    End Sub

    Private Sub nudYear_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudYear.ValueChanged
        ' The offset is the difference from the selected year. AddYears turns 29 February into 28
        ' February in a non-leap year.
        Me.SetValidDate(, , nudYear.Value - dSelected.Year)
    End Sub

    Private Sub lblDays_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        lblDay01.Click, lblDay02.Click, lblDay03.Click, lblDay04.Click, lblDay05.Click, _
        lblDay06.Click, lblDay07.Click, lblDay08.Click, lblDay09.Click, lblDay10.Click, _
        lblDay11.Click, lblDay12.Click, lblDay13.Click, lblDay14.Click, lblDay15.Click, _
        lblDay16.Click, lblDay17.Click, lblDay18.Click, lblDay19.Click, lblDay20.Click, _
        lblDay21.Click, lblDay22.Click, lblDay23.Click, lblDay24.Click, lblDay25.Click, _
        lblDay26.Click, lblDay27.Click, lblDay28.Click, lblDay29.Click, lblDay30.Click, _
        lblDay31.Click, lblDay32.Click, lblDay33.Click, lblDay34.Click, lblDay35.Click, _
        lblDay36.Click, lblDay37.Click, lblDay38.Click, lblDay39.Click, lblDay40.Click, _
        lblDay41.Click, lblDay42.Click

        Me.nudYear.Visible = False

        ' Struck-out labels are days before the minimum date and cannot be selected.
        If CType(sender, Label).Font.Strikeout Then Exit Sub

        Dim d As Date = CDate(sender.tag)
        Dim cancel As Boolean = False
        'Chamar ao evento
        If d.Date <> dSelected.Date Then RaiseEvent DateValueChanged(Me, cancel)
        If cancel Then Exit Sub

        dSelected = d
        Dim c As Control
        For Each c In pnDays.Controls
            If c.GetType Is GetType(Label) Then
                If c Is sender Then
                    c.BackColor = BackColorSelectedDay
                    c.ForeColor = ForeColorSelectedDay
                Else
                    c.BackColor = BackColorDays
                    c.ForeColor = ForeColorDays
                End If
            End If
        Next
        ' Redraws through LoadDate, which repaints every label and so replaces the colours set
        ' just above. Clicking a grey day of an adjacent month switches the view to that month.
        Me.SetValidDate()

    End Sub

    Private Sub SetValidDate(Optional ByVal iAddDays As Integer = 0, Optional ByVal iAddMonths As Integer = 0, Optional ByVal iAddYears As Integer = 0)
        ' With no arguments this re-applies the current date, which still clamps it to the minimum
        ' and refreshes all displays.
        Dim d As Date = dSelected.AddDays(iAddDays).AddMonths(iAddMonths).AddYears(iAddYears)

        Dim dLastDayOfMonth As Date = Utils.LastDay(Utils.FirstDay(d))
        Dim dFinal As Date = dSelected
        If d.Date > dLastDayOfMonth.Date Then
            dFinal = dLastDayOfMonth
        Else
            dFinal = d
        End If

        ' Clamping keeps dSelected at or after dMininum, and so keeps its year at or above
        ' nudYear.Minimum before nudYear.Value is assigned below.
        dFinal = IIf(dMininum.Date > dFinal.Date, dMininum, dFinal)

        Dim cancel As Boolean = False
        'Chamar ao evento
        If dFinal.Date <> dSelected.Date Then RaiseEvent DateValueChanged(Me, cancel)
        ' On cancel nothing is stored or redrawn, so the control keeps showing the previous date.
        If cancel Then Exit Sub

        dSelected = dFinal

        txDate.Text = Utils.GalicianDaysWeek(dSelected.DayOfWeek) & ", " & _
            dSelected.Day & " de " & Utils.GalicianMonths(dSelected.Month) & " de " & dSelected.Year

        lblMonth.Text = Utils.GalicianMonths(dSelected.Month)
        lblMonth.Tag = dSelected.Month
        lblYear.Text = dSelected.Year
        ' When the year changes, this fires nudYear_ValueChanged, which calls SetValidDate again
        ' with a zero offset because dSelected already holds the new year.
        nudYear.Value = dSelected.Year

        Me.LoadDate()
    End Sub

    Private Sub LoadDate()
        ' Lays out the month in six Monday-first rows of seven labels, starting on the Monday
        ' before or on the 1st.
        Dim iDIM As Integer = Date.DaysInMonth(dSelected.Year, dSelected.Month)
        Dim dCont As Date
        Dim iFirstDay As Integer = CInt(Utils.FirstDay(dSelected).DayOfWeek), _
            iLastDay As Integer = CInt(Utils.LastDay(dSelected).DayOfWeek), _
            iMax As Integer, _
            i As Integer
        ' DayOfWeek counts Sunday as 0; mapping it to 7 makes Monday 1 and Sunday 7, matching the
        ' grid columns.
        iFirstDay = IIf(iFirstDay = 0, 7, iFirstDay)
        iLastDay = IIf(iLastDay = 0, 7, iLastDay)
        ' Counts the week rows the month spans: the first partial week has 8 - iFirstDay days, the
        ' last has iLastDay days, the rest are full weeks, plus 2. For example, February 2021
        ' starts on Monday (1) and ends on Sunday (7): (28 - 14) / 7 + 2 = 4.
        iMax = CInt((iDIM - (8 - iFirstDay + iLastDay)) / 7 + 2)
        dCont = Utils.FirstDay(dSelected).AddDays(1 - iFirstDay)
        ' A month that fills only 4 rows, or starts on a Monday with 5 rows, is shifted down one
        ' week so the top row shows the previous month instead of leaving the grid unbalanced.
        If (iMax = 4 Or (iFirstDay = 1 And iMax = 5)) Then _
            dCont = Utils.FirstDay(dSelected).AddDays(-7)


        For i = 1 To 42
            Dim lD As Label
            Try
                ' Pads the index to two digits (1 becomes "01") to match the label names. A
                ' missing label ends the fill.
                lD = CType(pnDays.Controls("lblDay" + Space(2 - Len(i.ToString)).Replace(" ", "0") + i.ToString), Label)
                If lD Is Nothing Then Exit For

                lD.Text = dCont.Day
                ' Days before the minimum are struck out, and lblDays_Click ignores them.
                lD.Font = New Font(lD.Font, IIf(dMininum.Date <= dCont.Date, FontStyle.Regular, FontStyle.Strikeout))
                ' The date stored here is what lblDays_Click selects and what ForeColorDays tests
                ' by month.
                lD.Tag = dCont.Date

                If dCont.Date >= Utils.FirstDay(dSelected).Date AndAlso _
                    dCont.Date <= Utils.LastDay(dSelected).Date Then
                    If dCont.DayOfWeek > 0 Or Not bPaintSundayDays Then
                        lD.ForeColor = ForeColorDays
                    Else
                        lD.ForeColor = Color.Red
                    End If
                Else
                    ' Days outside the shown month are greyed, with Sundays in light red instead
                    ' of red.
                    If dCont.DayOfWeek > 0 Or Not bPaintSundayDays Then
                        lD.ForeColor = Color.DarkGray
                    Else
                        lD.ForeColor = Color.FromArgb(255, 150, 150)
                    End If
                End If

                If dCont.Date = dSelected.Date Then
                    lD.BackColor = BackColorSelectedDay
                    lD.ForeColor = ForeColorSelectedDay
                Else
                    lD.BackColor = Color.Transparent
                End If

            Catch ex As Exception
                ' A failure is only logged to the console, and the remaining labels keep their
                ' previous contents.
                Console.WriteLine("Cargando o calendario: " & ex.Message)
                Exit For
            End Try


            dCont = dCont.AddDays(1)

        Next

    End Sub

    Private Sub lblToday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblToday.Click
        Me.nudYear.Visible = False
        ' Today cannot be selected if it is before the minimum date.
        If Now.Date.Date < dMininum.Date Then Exit Sub
        Dim cancel As Boolean = False
        If Now.Date <> dSelected.Date Then RaiseEvent DateValueChanged(Me, cancel)
        If cancel Then Exit Sub
        ' The event has already been raised here, so SetValidDate sees no change and does not
        ' raise it a second time.
        dSelected = Now

        SetValidDate()

    End Sub

    Private Sub nudYear_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudYear.Leave, _
        nudYear.LostFocus
    End Sub

    ''' <summary>
    ''' Leaving the control closes the year spinner, as do clicks elsewhere in it.
    ''' </summary>
    Private Sub MyDateTime_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave, Me.LostFocus
        Me.nudYear.Visible = False
    End Sub

    Private Sub nudYear_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudYear.VisibleChanged
        ' The spinner and the year label take turns on top of the z-order, so whichever is in use
        ' is the one in front.
        If nudYear.Visible Then
            nudYear.BringToFront()
        Else
            lblDe.BringToFront()
            lblYear.BringToFront()
        End If
    End Sub

    Private Sub txDate_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txDate.Enter
        Me.nudYear.Visible = False
    End Sub
End Class
