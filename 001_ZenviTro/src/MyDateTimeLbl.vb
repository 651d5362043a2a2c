' Provides a date picker control that shows the selected date as text in a text box and opens a
' separate calendar form from a button. Most colour properties are forwarded straight to that
' calendar form, so they style the popup rather than this control. The calendar form's
' DateValueChanged is re-raised to callers with its ByRef Cancel flag. Its OnHide brings the host
' form back to the front. Leaving the control or losing focus hides the calendar. ChangeUiCulture
' re-translates the child controls only when the UI language has changed, then rebuilds the
' displayed text.
Imports System.ComponentModel

<Serializable()> _
Public Class MyDateTimeLbl
    ' Events
    Public Event DateValueChanged(ByVal sender As Object, ByRef Cancel As Boolean)

    ''' <summary>
    ''' The constructor also sets this to Now but does not fill txDate, so the text box keeps its
    ''' designer text until DateValue is assigned or ChangeUiCulture runs.
    ''' </summary>
    Private dSelected As DateTime = Now
    ''' <summary>
    ''' Starts as Nothing, which compares unequal to any non-empty language code, so the first
    ''' ChangeUiCulture call always applies resources.
    ''' </summary>
    Private strCulture As String = Nothing
    ''' <summary>
    ''' One calendar form per control, created with it and reused on every opening; the constructor
    ''' subscribes to its events once.
    ''' </summary>
    Private fDateForm As New MyDateTimeFrm

    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        dSelected = Now
        ' Eventos
        AddHandler Me.fDateForm.DateValueChanged, AddressOf ValueChange
        AddHandler Me.fDateForm.OnHide, AddressOf CalendarHide

    End Sub

    ' PaintSundayDays
    Public Property PaintSundayDays() As Boolean
        Get
            Return fDateForm.PaintSundayDays
        End Get
        Set(ByVal value As Boolean)
            fDateForm.PaintSundayDays = value
        End Set
    End Property

    ' BackColorInfoDate
    Public Property BackColorInfoDate() As Color
        Get
            Return txDate.BackColor
        End Get
        Set(ByVal value As Color)
            txDate.BackColor = value
        End Set
    End Property

    ' ForeColorInfoDate
    Public Property ForeColorInfoDate() As Color
        Get
            Return txDate.ForeColor
        End Get
        Set(ByVal value As Color)
            txDate.ForeColor = value
        End Set
    End Property

    ' BackColorMonthAndYear
    Public Property BackColorMonthAndYear() As Color
        Get
            Return fDateForm.BackColorMonthAndYear
        End Get
        Set(ByVal value As Color)
            fDateForm.BackColorMonthAndYear = value
        End Set
    End Property

    ' ForeColorMonthAndYear 
    Public Property ForeColorMonthAndYear() As Color
        Get
            Return fDateForm.ForeColorMonthAndYear
        End Get
        Set(ByVal value As Color)
            fDateForm.ForeColorMonthAndYear = value
        End Set
    End Property

    ' BackColorWeekDays
    Public Property BackColorWeekDays() As Color
        Get
            Return fDateForm.BackColorWeekDays
        End Get
        Set(ByVal value As Color)
            fDateForm.BackColorWeekDays = value
        End Set
    End Property

    ' ForeColorWeekDays
    Public Property ForeColorWeekDays() As Color
        Get
            Return fDateForm.ForeColorWeekDays
        End Get
        Set(ByVal value As Color)
            fDateForm.ForeColorWeekDays = value
        End Set
    End Property

    ' BackColorDays
    Public Property BackColorDays() As Color
        Get
            Return fDateForm.BackColorDays
        End Get
        Set(ByVal value As Color)
            fDateForm.BackColorDays = value
        End Set
    End Property

    ' ForeColorDays
    Public Property ForeColorDays() As Color
        Get
            Return fDateForm.ForeColorDays
        End Get
        Set(ByVal value As Color)
            fDateForm.ForeColorDays = value
        End Set
    End Property

    ' BackColorSelectedDay
    Public Property BackColorSelectedDay() As Color
        Get
            Return fDateForm.BackColorSelectedDay
        End Get
        Set(ByVal value As Color)
            fDateForm.BackColorSelectedDay = value
        End Set
    End Property

    ' ForeColorSelectedDay
    Public Property ForeColorSelectedDay() As Color
        Get
            Return fDateForm.ForeColorSelectedDay
        End Get
        Set(ByVal value As Color)
            fDateForm.ForeColorSelectedDay = value
        End Set
    End Property

    ' BackColor
    Public Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            MyBase.BackColor = value
            ' Copied to the popup as well, so the control and its calendar share a background.
            fDateForm.BackColor = value
        End Set
    End Property

    ' ForeColor
    Public Overrides Property ForeColor() As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal value As Color)
            MyBase.ForeColor = value
            fDateForm.ForeColor = value
        End Set
    End Property

    ' DateValue 
    Public Property DateValue() As DateTime
        Get
            Return dSelected
        End Get

        Set(ByVal value As DateTime)
            ' Assigning here does not raise DateValueChanged; only changes coming from the
            ' calendar form are reported.
            dSelected = value
            ' Builds the text as weekday name, comma, day number, " de ", month name, " de ",
            ' year, using the Utils name lookups indexed by DayOfWeek and Month.
            Me.txDate.Text = Utils.GalicianDaysWeek(dSelected.DayOfWeek) & ", " & _
                             dSelected.Day & " de " & _
                             Utils.GalicianMonths(dSelected.Month) & " de " & _
                             dSelected.Year
        End Set
    End Property

    ' MinDateValue 
    Public Property MinDateValue() As DateTime
        Get
            Return fDateForm.MinDateValue
        End Get

        Set(ByVal value As DateTime)
            ' Stored only on the calendar form; this control does not check DateValue against it.
            fDateForm.MinDateValue = value
        End Set
    End Property

    Public Sub ChangeUiCulture()
        If Me.strCulture <> My.Application.UICulture.TwoLetterISOLanguageName Then
            ' *** Aplicamos las nuevas traducciones
            Me.ApplyResources(New ComponentModel.ComponentResourceManager(GetType(MyDateTimeLbl)), Me)
            Me.strCulture = My.Application.UICulture.TwoLetterISOLanguageName
        End If
        ' Refreshed on every call, even when the language is unchanged.
        fDateForm.lblToday.Text = Utils.TranslateDate(Now, False, True)

        ' Self-assignment reruns the setter so the date text is rebuilt with the current Utils
        ' names.
        Me.DateValue = Me.DateValue
    End Sub

    Private Sub ApplyResources(ByVal rso As ComponentModel.ComponentResourceManager, ByVal ctrlPai As Control)
        ' Walks depth-first; ctrlPai itself is not passed to rso.ApplyResources, only its
        ' descendants, each looked up by its Name.
        For Each ctrl As Control In ctrlPai.Controls
            ' *** Translate ctrlPai and children
            rso.ApplyResources(ctrl, ctrl.Name)
            If ctrl.Controls IsNot Nothing AndAlso ctrl.Controls.Count > 0 Then
                Me.ApplyResources(rso, ctrl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Both Leave and LostFocus hide the popup, so it never stays open once focus moves elsewhere.
    ''' </summary>
    Private Sub MyDateTimeLbl_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave, Me.LostFocus
        Me.fDateForm.Hide()
    End Sub

    ' ValueChange
    Public Sub ValueChange(ByVal sender As Object, ByRef Cancel As Boolean)
        ' Cancel is passed ByRef, so a handler that sets it to True changes the value seen by the
        ' calendar form that raised the event.
        RaiseEvent DateValueChanged(sender, Cancel)
    End Sub

    ' CalendarHide
    Public Sub CalendarHide()
        Me.FindForm().BringToFront()
    End Sub

    ' buShowCalendar_MouseClick
    Private Sub buShowCalendar_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles buShowCalendar.MouseClick
        Dim puntoPulsado As Point = System.Windows.Forms.Cursor.Position
        ' Cursor position minus the click offset gives the button's screen top-left; subtracting
        ' txDate's width moves left to the text box edge. Adding the parent height puts the point
        ' below the parent. Example: cursor (500,300), click offset (5,4), width 120, height 25
        ' gives (375,321).
        Dim puntoControlPadre As New Point(puntoPulsado.X - e.X - Me.txDate.Width, puntoPulsado.Y - e.Y + sender.parent.height)
        ' Same left edge but at the button's top, without the height offset.
        Dim puntoControl As New Point(puntoPulsado.X - e.X - Me.txDate.Width, puntoPulsado.Y - e.Y)

        With Me.fDateForm
            ' Copied first so the calendar opens on the current selection.
            .DateValue = Me.DateValue
            .ShowAndReturnDate(Me, puntoControlPadre, puntoControl) 'En el evento show, se muestra desde esta posición los dos formularios
        End With
    End Sub

End Class
