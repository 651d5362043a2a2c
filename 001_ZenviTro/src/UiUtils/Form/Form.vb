Imports System.Text
Imports System.ComponentModel
Imports System.Globalization
Imports System.Runtime.InteropServices

Namespace UiUtils.Form

''' <summary>
''' Helpers for borderless forms: drag to move, drag to resize from the corner, and switching the
''' interface language at runtime.
''' </summary>
Module Form
    ' known constants 
    Public Enum eSystemMetricsOf
        ''' <summary>
        ''' Width of the screen in pixels. Each member's number is passed unchanged to
        ''' GetSystemMetrics as its index, so changing a value queries a different metric.
        ''' </summary>
        SM_CXSCREEN = 0

        ''' <summary>
        ''' Height of the screen in pixels
        ''' </summary>
        SM_CYSCREEN = 1

        ''' <summary>
        ''' Width of a window frame, in pixels
        ''' </summary>
        SM_CXFRAME = 32

        ''' <summary>
        ''' Height of a window frame, in pixels
        ''' </summary>
        SM_CYFRAME = 33

        ''' <summary>
        ''' Width of a vertical scroll bar, in pixels
        ''' </summary>
        SM_CXVSCROLL = 2

        ''' <summary>
        ''' Height of a vertical scroll bar, in pixels
        ''' </summary>
        SM_CYVSCROLL = 20

        ''' <summary>
        ''' Width of a horizontal scroll bar, in pixels 
        ''' </summary>
        SM_CXHSCROLL = 21

        ''' <summary>
        ''' Height of a horizontal scroll bar, in pixels
        ''' </summary>
        SM_CYHSCROLL = 3

        ''' <summary>
        ''' Default height of a picture caption, in pixels
        ''' </summary>
        SM_CYCAPTION = 4

        ''' <summary>
        ''' Width of the sizing border around a resizeable window, in pixels 
        ''' </summary>
        SM_CXBORDER = 5

        ''' <summary>
        ''' Height of the sizing border around a resizeable window, in pixels
        ''' </summary>
        SM_CYBORDER = 6

        ''' <summary>
        ''' Width of the border around a dialog window, in pixels
        ''' </summary>
        SM_CXDLGFRAME = 7

        ''' <summary>
        ''' Height of the border around a dialog window, in pixels
        ''' </summary>
        SM_CYDLGFRAME = 8

        ''' <summary>
        ''' Width of the thumb in a horizontal scroll bar, in pixels
        ''' </summary>
        SM_CXHTHUMB = 10

        ''' <summary>
        ''' Height of the thumb in a vertical scroll bar
        ''' </summary>
        SM_CYVTHUMB = 9

        ''' <summary>
        ''' Default width of an icon, in pixels 
        ''' </summary>
        SM_CXICON = 11

        ''' <summary>
        ''' Default height of an icon, in pixels
        ''' </summary>
        SM_CYICON = 12

        ''' <summary>
        ''' Default width of a cursor, in pixels 
        ''' </summary>
        SM_CXCURSOR = 13

        ''' <summary>
        ''' Default height of a cursor, in pixels
        ''' </summary>
        SM_CYCURSOR = 14

        ''' <summary>
        ''' Height of a single line menu bar, in pixels 
        ''' </summary>
        SM_CYMENU = 15

        ''' <summary>
        ''' Width of the client area for a full screen window
        ''' </summary>
        SM_CXFULLSCREEN = 16

        ''' <summary>
        ''' Height of the client area for a full screen window
        ''' </summary>
        SM_CYFULLSCREEN = 17

        ''' <summary>
        ''' For double byte character set versions of USER, the height of the Kanji window at the bottom of the screen, in pixels
        ''' </summary>
        SM_CYKANJIWINDOW = 18

        ''' <summary>
        ''' Minimum width of a window, in pixels
        ''' </summary>
        SM_CXMINTRACK = 34

        ''' <summary>
        ''' Minimum height of a window, in pixels
        ''' </summary>
        SM_CYMINTRACK = 35

        ''' <summary>
        ''' Width of a minimized window, in pixels
        ''' </summary>
        SM_CXMIN = 28

        ''' <summary>
        ''' Height of a minimized window, in pixels
        ''' </summary>
        SM_CYMIN = 29

        ''' <summary>
        ''' Width of the title bar buttons, in pixels
        ''' </summary>
        SM_CXSIZE = 30

        ''' <summary>
        ''' Height of the title bar buttons, in pixels
        ''' </summary>
        SM_CYSIZE = 31

        ''' <summary>
        ''' Nonzero if a mouse is present; 0 if not
        ''' </summary>
        SM_MOUSEPRESENT = 19

        ''' <summary>
        ''' Nonzero if the debugging version of USER.EXE is installed; 0 if not.
        ''' Undefined for Win32
        ''' </summary>
        SM_DEBUG = 22
    End Enum

    Private Declare Function GetSystemMetrics Lib "user32.DLL" (ByVal nIndex As eSystemMetricsOf) As Int32
    Private Declare Sub ReleaseCapture Lib "user32.DLL" ()
    Public Declare Sub SendMessage Lib "user32.DLL" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer)
    Private Const WM_SYSCOMMAND As Integer = &H112 ' 274
    ''' <summary>
    ''' Sent as the wParam of WM_SYSCOMMAND so that the system runs its own window-move loop.
    ''' </summary>
    Private Const MOUSE_MOVE As Integer = &HF012 ' 61458
    Private Const WM_NCLBUTTONDOWN As Integer = 161
    ''' <summary>
    ''' Posting WM_NCLBUTTONDOWN with this hit-test code makes the window act as if its lower-right
    ''' sizing corner was pressed.
    ''' </summary>
    Private Const HTBOTTOMRIGHT As Integer = 17

    ''' <summary>
    ''' Call from a MouseDown handler of the form or of any child control. Only the left button
    ''' starts a move.
    ''' </summary>
    Sub MouseMoveForm(ByVal frmParent As System.Windows.Forms.Form, ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            frmParent.Cursor = Cursors.SizeAll
            ' The control that got the mouse-down holds the mouse capture. It must release it
            ' before the system loop can track the mouse.
            ReleaseCapture()
            ' SendMessage returns only when the drag ends, so the cursor is reset after the user
            ' lets go.
            SendMessage(frmParent.Handle, WM_SYSCOMMAND, MOUSE_MOVE, 0)
            frmParent.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Resizes from the bottom-right corner wherever the press happened. The cursor is reset for
    ''' any button.
    ''' </summary>
    Sub MouseResizeForm(ByVal frmParent As System.Windows.Forms.Form, ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ReleaseCapture()
            SendMessage(frmParent.Handle, WM_NCLBUTTONDOWN, HTBOTTOMRIGHT, 0)
        End If
        frmParent.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sets the application-wide UI culture to the given name, then reapplies this form type's
    ''' resources. Errors are shown rather than thrown, so the form may end up only partly
    ''' translated.
    ''' </summary>
    Sub SetUICulture(ByVal culture As String, ByVal frm As System.Windows.Forms.Form)

        ' make a resource for our window type
        Dim resources As New ComponentModel.ComponentResourceManager(frm.GetType())

        ' apply it
        Try
            ' This must run first, because ApplyResources without a culture argument reads
            ' CurrentUICulture.
            My.Application.ChangeUICulture(culture)

            ' This walks the form's child controls only. Properties stored for the form itself are
            ' not reapplied here.
            ApplyResources(resources, frm)
        Catch ex As Exception
            Utils.ShowCritical("Cambio de cultura erróneo:" & vbNewLine & ex.GetType.ToString & vbNewLine & ex.Message)
        End Try

        ' release the resource
        resources = Nothing
    End Sub


    Private Sub ApplyResources(ByVal rso As System.ComponentModel.ComponentResourceManager, ByVal ctrlPai As System.Windows.Forms.Control)
        Dim ctrl As System.Windows.Forms.Control
        For Each ctrl In ctrlPai.Controls
            'aplicamos la traducción
            rso.ApplyResources(ctrl, ctrl.Name)
            ' An exact type match: other ListView subclasses keep their old column titles.
            If ctrl.GetType Is GetType(System.Windows.Forms.ListView) OrElse ctrl.GetType Is GetType(ListViewDrawed) Then
                ChangeColumnsLvText(CType(ctrl, System.Windows.Forms.ListView))
            End If
            If ctrl.GetType Is GetType(MyDateTime) Or ctrl.GetType Is GetType(MyDateTimeLbl) Then
                ' This is a late-bound call. These date controls translate their own text.
                CObj(ctrl).ChangeUiCulture()
            End If
            ' Recurse so that controls inside panels and other containers are translated too.
            If Not ctrl.Controls Is Nothing AndAlso ctrl.Controls.Count > 0 Then
                ApplyResources(rso, ctrl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Callers pass only the form. rso and ctrlParent exist for the recursion. Only list column
    ''' titles change.
    ''' </summary>
    Sub ChangeColumnsLvText(ByVal frm As System.Windows.Forms.Form, Optional ByVal rso As System.ComponentModel.ComponentResourceManager = Nothing, Optional ByVal ctrlParent As System.Windows.Forms.Control = Nothing)
        If rso Is Nothing Then
            rso = New System.ComponentModel.ComponentResourceManager(frm.GetType())
        End If
        If ctrlParent Is Nothing Then
            ctrlParent = frm
        End If
        Dim ctrl As System.Windows.Forms.Control
        For Each ctrl In ctrlParent.Controls
            If ctrl.GetType Is GetType(System.Windows.Forms.ListView) OrElse ctrl.GetType Is GetType(ListViewDrawed) Then
                ChangeColumnsLvText(CType(ctrl, System.Windows.Forms.ListView))
            End If
            If Not ctrl.Controls Is Nothing AndAlso ctrl.Controls.Count > 0 Then
                ChangeColumnsLvText(frm, rso, ctrl)
            End If
        Next
    End Sub

    Private Sub ChangeColumnsLvText(ByVal lv As System.Windows.Forms.ListView)
        Dim column As System.Windows.Forms.ColumnHeader
        For Each column In lv.Columns
            ' A column's Tag holds its resource key in My.Resources.Forms. Columns without a Tag
            ' keep their text.
            If CStr(column.Tag) <> Nothing Then
                Dim traduc As String = My.Resources.Forms.ResourceManager.GetString(CStr(column.Tag), CultureInfo.CurrentUICulture)
                If traduc <> Nothing Then
                    column.Text = traduc
                Else
                    ' A missing translation keeps the current title and is only logged to the
                    ' console.
                    Console.WriteLine("NON HAI TRADUCCIÓN PARA " & column.Tag)
                End If
            End If
        Next
        ' Widths are refit after the titles change length.
        If TypeOf lv Is ListViewDrawed Then CType(lv, ListViewDrawed).AutoResizeColumns() Else lv.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
    End Sub

    Function GetNumberItemsVisible(ByVal lv As ListViewDrawed) As Integer
        ' A blank row is inserted briefly to measure the row height and the first row's top. This
        ' works even on an empty list.
        Dim lviBlank As ListViewItem = lv.Items.Insert(0, "")
        ' Example: height 200, top 25, metric 17, row 17 gives (200-25-17-4)/17 = 9.06, which
        ' truncates to 9.
        GetNumberItemsVisible = CInt(Fix((lv.Height - lviBlank.Bounds.Top - GetDimensionsElement(Form.eSystemMetricsOf.SM_CXHSCROLL) - 4) / lviBlank.Bounds.Height))
        lv.Items.Remove(lviBlank)
    End Function

    ''' <summary>
    ''' GetSystemMetrics returns 0 when the index is not recognized.
    ''' </summary>
    Function GetDimensionsElement(ByVal what As Form.eSystemMetricsOf) As Integer
        Return GetSystemMetrics(what)
    End Function
End Module

End Namespace
