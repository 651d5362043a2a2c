' A list view that draws its own column headers and can stop the user from dragging column
' borders. WndProc cancels header drag notifications while AllowResizeColumns is False.
' AutoResizeColumns measures every column twice, by header and by content, inside a window-update
' lock. It then sets each column to the larger measure and hides untagged columns.
' OnDrawColumnHeader paints a gradient across the whole header strip, then each column's text and
' borders. Rows and sub-items keep the system's default drawing.
Option Explicit On

Imports System.Runtime.InteropServices

Public Class ListViewDrawed

    ''' <summary>
    ''' Called with the control's handle to stop it redrawing, and with 0 to let it redraw again;
    ''' the handle is narrowed to Integer to fit this declaration.
    ''' </summary>
    Private Declare Function LockWindowUpdate Lib "USER32" (ByVal hwndLock As Integer) As Integer


#Region " Miembros "

    Private bAllowResizeColumns As Boolean = True, cols As MyColumns = New MyColumns(Me)

#End Region

#Region " Eventos "
    Private bClickMouse As Boolean = False

#End Region


    Public Const WM_NOTIFY As Integer = &H4E
    ''' <summary>
    ''' HDN_FIRST is -300, so the ANSI and Unicode begin-track codes below work out to -306 and
    ''' -326.
    ''' </summary>
    Public Const HDN_FIRST As Integer = (0 - 300)
    Public Const HDN_BEGINTRACKA As Integer = (HDN_FIRST - 6)
    Public Const HDN_BEGINTRACKW As Integer = (HDN_FIRST - 26)

    <StructLayout(LayoutKind.Sequential)> _
    Private Structure NMHDR
        Public hwndFrom As IntPtr
        Public idFrom As IntPtr
        Public code As Integer
    End Structure

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Dim hdr As New NMHDR

        ' When resizing is turned off, a begin-track notification in either character set gets a
        ' result of 1, which tells the header to cancel the drag, and the base control never sees
        ' it; every other message goes through unchanged.
        If (Not (bAllowResizeColumns)) AndAlso m.Msg = WM_NOTIFY Then
            hdr = CType(m.GetLParam(GetType(NMHDR)), NMHDR)
            If hdr.code = HDN_BEGINTRACKA OrElse hdr.code = HDN_BEGINTRACKW Then
                m.Result = New System.IntPtr(1)
                Return
            End If
        End If
        MyBase.WndProc(m)
    End Sub

#Region " Propiedades "

    Public Property AllowResizeColumns() As Boolean
        Get
            Return bAllowResizeColumns

        End Get
        Set(ByVal Value As Boolean)

            bAllowResizeColumns = Value
        End Set
    End Property

    Public Shadows Property Columns() As MyColumns
        Get
            Return cols

        End Get
        Set(ByVal Value As MyColumns)
            cols = Value

        End Set
    End Property

    Public Shadows Property OwnerDraw() As Boolean
        Get
            Return (MyBase.OwnerDraw)

        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

#End Region

#Region " Metodos "

    Public Overloads Sub AutoResizeColumns()
        ' The empty column is added first so that it is the last column during both resize passes.
        ' A header-size resize stretches the last column to the remaining width, so that stretch
        ' falls on this column, which is removed before returning.
        cols.AddEmptyColumn()
        LockWindowUpdate(CType(Me.Handle(), Integer))
        MyBase.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

        ' With no items only the header-size pass runs, so the columns keep their header widths.
        If Items.Count > 0 Then
            Dim listColumnHeaderSize As List(Of Integer) = New List(Of Integer)
            For Each headerCol As ColumnHeader In cols
                listColumnHeaderSize.Add(headerCol.Width)
            Next

            MyBase.AutoResizeColumns(ColumnHeaderAutoResizeStyle.ColumnContent)
            Dim listColumnContentsSize As List(Of Integer) = New List(Of Integer)
            For Each contentCol As ColumnHeader In cols
                listColumnContentsSize.Add(contentCol.Width)
            Next

            ' The two width lists line up with col.Index because both passes walk the same
            ' collection in order. Columns with no Tag, including the temporary one, collapse to
            ' 0. The others take the larger measure, for example header 80 and content 120 gives
            ' 120.
            For Each col As ColumnHeader In Columns
                If (col.Tag = Nothing) Then
                    col.Width = 0

                Else
                    col.Width = CType(IIf(listColumnHeaderSize(col.Index) > listColumnContentsSize(col.Index), listColumnHeaderSize(col.Index), listColumnContentsSize(col.Index)), Integer)
                End If
            Next
        End If

        ' Drops the temporary empty column before redrawing is allowed again.
        cols.RemoveAt(cols.Count - 1)
        LockWindowUpdate(0)
    End Sub

#End Region

#Region " Eventos "

    Protected Overloads Overrides Sub OnDrawColumnHeader(ByVal e As DrawListViewColumnHeaderEventArgs)

        Dim g As Graphics, width As Integer, brush As System.Drawing.Drawing2D.LinearGradientBrush

        ' Draw ListView Columns like a Microsoft Windows Explorer.
        brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 16), New Point(0, 0), Color.White, Globals.k_ColorFondoGris)

        ' Get the entire width of the columns.
        width = Me.Width
        ' Width starts at the control width plus every column width, so the gradient fill reaches
        ' past the last column to the control's right edge.
        For Each c As ColumnHeader In Me.Columns
            width += c.Width
        Next

        ' Fill entire Column Header.
        g = e.Graphics

        g.FillRectangle(brush, 0, 0, width, e.Bounds.Height)

        ' Width is now reused as a running right edge: after adding c.Width, width - c.Width is
        ' the column's left border and width is its right border.
        width = 0
        For Each c As ColumnHeader In Me.Columns

            ' Draw Column Header Text (node that each column has a .Tag with the resource string Id to put here
            ' The .Text of the column is ""...
            UiUtils.Images.Images.DrawString(g, c.Text, 2, c.Width - 4, width + 4, Nothing)
            width += c.Width

            ' This gradient runs the other way from the header fill and is used for the vertical
            ' separators.
            brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(0, 16), Color.White, Globals.k_ColorFondoGris)
            ' Draw vertical Lines.
            g.DrawLine(New Pen(brush, 1.0F), width - c.Width, -1, width - c.Width, e.Bounds.Height + 1)
            g.DrawLine(New Pen(brush), width, -1, width, e.Bounds.Height - 1)

            ' Draw horizontal Lines.
            g.DrawLine(New Pen(Color.White, 2.0F), width - c.Width, 1, width, 1)
            g.DrawLine(New Pen(Globals.k_ColorFondoGris, 2.0F), width - c.Width, e.Bounds.Height, width, e.Bounds.Height)
        Next


    End Sub

    Protected Overloads Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawListViewItemEventArgs)

        MyBase.OnDrawItem(e)
        e.DrawDefault = True ' Let the system draw the item, So we can use all the options provided by ListView control, like sorting, customization, etc.
    End Sub

    Protected Overloads Overrides Sub OnDrawSubItem(ByVal e As System.Windows.Forms.DrawListViewSubItemEventArgs)
        MyBase.OnDrawSubItem(e)
        e.DrawDefault = True ' Let the system draw the SubItem, So we can use all the options provided by ListView control, like sorting, customization, etc.
    End Sub

#End Region

End Class
