' A borderless base form that draws its own title bar and caption buttons and handles dragging,
' edge resizing, maximize/restore and a custom system menu itself. A left press near the right or
' bottom edge of pbCabeceira, pbEsquinaDereita or pbPe stores an offset in ptLast. Later mouse
' moves on that control resize the form from that offset, and mouse-up clears it. Presses
' elsewhere go to MouseMoveForm, which hands dragging to UiUtils.Form.Form except while the form
' fills the working area. MaximizeForm switches between the working area and the bounds saved in
' sizeFrmLast and ptFrmLast, and the design-time properties swap caption images or remove boxes
' before recomputing the minimum size.
Imports System.Drawing.Drawing2D.SmoothingMode
Public Class frmGeneric
    ''' <summary>
    ''' sizeFrmLast and ptFrmLast hold the bounds from before maximizing; sizeFrmLast equal to
    ''' Nothing (an empty size) marks the form as not maximized, which both MaximizeForm and the
    ''' system menu caption test.
    ''' </summary>
    Private sizeFrmLast As Size, ptFrmLast As Point
    Private bAllowResize As Boolean = True
    ''' <summary>
    ''' Holds the bAllowResize value captured by MaximizeForm, so restoring can bring it back after
    ''' maximizing switched resizing off.
    ''' </summary>
    Private bLastAllowResize As Boolean
    Private bOnlyCloseBox As Boolean
    ''' <summary>
    ''' Offset from the cursor to the form's bottom-right corner, taken when a resize press starts;
    ''' Nothing means no resize drag is in progress.
    ''' </summary>
    Private ptLast As Point = Nothing

    Public Sub New()
        InitializeComponent()
        ' These three MouseDown handlers have no Handles clause, so this wiring is the only thing
        ' that lets presses on these controls start a resize or a drag.
        AddHandler pbPe.MouseDown, AddressOf pbPe_MouseDown
        AddHandler pbEsquinaDereita.MouseDown, AddressOf pbEsquinaDereita_MouseDown
        AddHandler pbCabeceira.MouseDown, AddressOf pbCabeceira_MouseDown
    End Sub

#Region " Brutal Propery Overwrite "
    'Convert Color property to read-only
    Public Overloads ReadOnly Property BackColor() As Color
        Get
            ' Only the setter is hidden, and only for callers typed as frmGeneric; reads still
            ' return the base form's value.
            Return MyBase.BackColor
        End Get
    End Property

    Public Overloads ReadOnly Property TransparencyKey() As Color
        Get
            Return MyBase.TransparencyKey
        End Get
    End Property
#End Region

#Region " Design-Time Properties "

    Public Property OnlyCloseBox() As Boolean
        Get
            Return bOnlyCloseBox
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Me.pnParentContainer.Controls.Remove(Me.pbMinimizar)
                Me.pnParentContainer.Controls.Remove(Me.pbMaximizar)
                Me.pbCerrar.Image = My.Resources.Cerrar_Solo
            End If
            ' SetMinimumSize reads bOnlyCloseBox, so the field must be assigned before that call
            ' or the old width would be used.
            bOnlyCloseBox = value
            SetMinimumSize()
        End Set
    End Property

    Public Overloads Property ControlBox() As Boolean
        Get
            Return MyBase.ControlBox
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                Me.pnParentContainer.Controls.Remove(Me.pbMinimizar)
                Me.pnParentContainer.Controls.Remove(Me.pbMaximizar)
                Me.pnParentContainer.Controls.Remove(Me.pbCerrar)
            Else
                ' The Contains checks add each caption box only if it is not already present, so
                ' setting True repeatedly keeps the panel free of duplicate entries.
                If Not Me.pnParentContainer.Controls.Contains(Me.pbMinimizar) Then
                    Me.pnParentContainer.Controls.Add(Me.pbMinimizar)
                End If
                If Not Me.pnParentContainer.Controls.Contains(Me.pbMaximizar) Then
                    Me.pnParentContainer.Controls.Add(Me.pbMaximizar)
                End If
                If Not Me.pnParentContainer.Controls.Contains(Me.pbCerrar) Then
                    Me.pnParentContainer.Controls.Add(Me.pbCerrar)
                End If
            End If

            ' SetMinimumSize reads MyBase.ControlBox, so the base value has to be stored first.
            MyBase.ControlBox = value

            SetMinimumSize()
        End Set
    End Property

    Public Overloads Property MinimizeBox() As Boolean
        Get
            Return MyBase.MinimizeBox
        End Get
        Set(ByVal value As Boolean)
            ' The box stays visible either way; MinimizarForm checks MyBase.MinimizeBox, so False
            ' only greys the image and makes clicks do nothing.
            If value Then
                Me.pbMinimizar.Image = My.Resources.Minimizar
            Else
                Me.pbMinimizar.Image = My.Resources.Minimizar_Desactivado
            End If

            MyBase.MinimizeBox = value
        End Set
    End Property

    Public Overloads Property AllowResize() As Boolean
        Get
            Return bAllowResize
        End Get
        Set(ByVal value As Boolean)
            ' bAllowResize is checked by every resize-start handler and by MaximizeForm, so False
            ' blocks both edge resizing and maximizing.
            If value Then
                Me.pbMaximizar.Image = My.Resources.Maximizar
            Else
                Me.pbMaximizar.Image = My.Resources.Maximizar_Desactivado
            End If
            bAllowResize = value
        End Set
    End Property
#End Region

#Region " Design-Time Abstractions "

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' Only when the border is simulated is the style replaced outright with a fixed value,
            ' plus a second value when MinimizeBox is set; IIf yields Nothing otherwise, which
            ' adds zero.
            If Utils.SimulateFormWithBorder() Then
                cp.Style = 524288 + IIf(MyBase.MinimizeBox, 131072, Nothing)
                cp.ClassStyle += 3
            End If
            Return cp
        End Get
    End Property

    Protected Overrides Sub WndProc(ByRef msg As System.Windows.Forms.Message)
        ' For message 787, when the border is not simulated, a new menu is built on each message
        ' and shown at the cursor, converted to form coordinates by subtracting Bounds.Left and
        ' Bounds.Top; the message still goes on to the base WndProc.
        If msg.Msg = 787 AndAlso Not Utils.SimulateFormWithBorder() Then
            Dim cmsWinSys As New ContextMenuStrip

            ' The first item reads "&Maximizar" only while the form is not maximized and resizing
            ' is allowed; otherwise it offers "&Restaurar", and both call the same toggle.
            cmsWinSys.Items.Add(New ToolStripMenuItem(IIf(sizeFrmLast = Nothing AndAlso bAllowResize, "&Maximizar", "&Restaurar"), My.Resources.CM_Maximize, AddressOf MaximizarForm))
            cmsWinSys.Items.Add(New ToolStripMenuItem("M&inimizar", My.Resources.CM_Minimize, AddressOf MinimizarForm))
            cmsWinSys.Items.Add(New ToolStripSeparator)
            cmsWinSys.Items.Add(New ToolStripMenuItem(My.Resources.Forms.Close, My.Resources.CM_Close, AddressOf CerrarForm))
            cmsWinSys.Show(Me, New Point(System.Windows.Forms.Control.MousePosition.X - Me.Bounds.Left, System.Windows.Forms.Control.MousePosition.Y - Me.Bounds.Top))
        End If
        MyBase.WndProc(msg)
    End Sub
#End Region

#Region " Design-Time Overrides "

    Private Sub lblTitulo_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblTitulo.Paint
        ' The caption is reset with the application version on every paint, and sender is used
        ' late-bound throughout.
        Me.lblTitulo.Text = "sytatro SMS " & My.Application.Info.Version.ToString
        With e.Graphics
            .SmoothingMode = AntiAlias
            .TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            .Clear(Globals.k_ColorFondoGris)

            'Sombra
            Dim szTxt As SizeF = .MeasureString(sender.text, sender.Font)
            Using brShadow2 As New SolidBrush(Color.FromArgb(149, 153, 156)), brShadow1 As New SolidBrush(Color.FromArgb(101, 103, 105)), brText As New SolidBrush(sender.ForeColor)
                ' Text is drawn three times: two grey copies offset by 2 and 1 pixels form the
                ' shadow, then the ForeColor copy on top. Vertical position is Height/2 minus
                ' textHeight/2, so a 30-pixel label with 14-pixel text draws at y 8, with shadows
                ' at 10 and 9.
                .DrawString(sender.text, sender.Font, brShadow2, StartPosition + 2, 0 + (sender.Height / 2) - (szTxt.Height / 2) + 2)
                .DrawString(sender.text, sender.Font, brShadow1, StartPosition + 1, 0 + (sender.Height / 2) - (szTxt.Height / 2) + 1)

                szTxt = .MeasureString(sender.text, sender.Font)
                .DrawString(sender.text, sender.Font, brText, StartPosition, 0 + (sender.Height / 2) - (szTxt.Height / 2))
            End Using
        End With
    End Sub


    Private Sub frmGeneric_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Centers the title horizontally; a 500-wide form with a 200-wide label gives Left 150.
        Me.lblTitulo.Left = (Me.Width / 2) - (Me.lblTitulo.Width / 2)
    End Sub

    Private Sub frmGeneric_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' A press within 2 pixels of the form's own bottom or right edge resizes, and any other
        ' press drags.
        If e.Y >= Me.Height - 2 Or e.X >= Me.Width - 2 Then : UiUtils.Form.Form.MouseResizeForm(Me, sender, e)
        Else : UiUtils.Form.Form.MouseMoveForm(Me, sender, e)
        End If
    End Sub

    Private Sub frmGeneric_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Moves are ignored inside the 2-pixel edge band so an edge press does not also drag the
        ' form.
        If e.X < sender.Width - 2 AndAlso e.Y < sender.Height - 2 Then : Me.MouseMoveForm(sender, e)
        End If
    End Sub
#End Region

#Region " Design-Time Helper Functions "

    Friend Sub MouseMoveForm(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblTitulo.MouseMove
        ' A form whose size equals the working area, which is what MaximizeForm sets, cannot be
        ' dragged.
        If Me.Size <> My.Computer.Screen.WorkingArea.Size Then : UiUtils.Form.Form.MouseMoveForm(Me, sender, e)
        End If
    End Sub

    Private Sub pbCabeceira_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbCabeceira.MouseDoubleClick
        ' Only double-clicks in the top 35 pixels of the header toggle maximize.
        If e.Y > 35 Then : Return
        End If
        MaximizarForm(sender, e)
    End Sub

    Private Sub pbCabeceira_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbCabeceira.MouseMove
        Me.Cursor = Cursors.Default
        If e.X >= sender.Width - 2 Then
            If Utils.SimulateFormWithBorder() Then
                If bAllowResize Then
                    Me.Cursor = Cursors.SizeWE
                End If
                If ptLast = Nothing Then : Return
                End If
                ' New size is cursor plus stored offset minus location. With the form at (100,100)
                ' and ptLast (2,1), moving the cursor to (450,320) gives a size of (352,221).
                Me.Size = New Size(Cursor.Position.X + ptLast.X - Me.Location.X, Cursor.Position.Y + ptLast.Y - Me.Location.Y)
            End If
        Else : Me.MouseMoveForm(sender, e)
        End If
    End Sub

    Private Sub pbCabeceira_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button <> Windows.Forms.MouseButtons.Left Then : Return
        End If
        If bAllowResize AndAlso e.X >= sender.Width - 2 Then
            ' Offset equals right edge minus cursor X and bottom edge minus cursor Y; a 300x200
            ' form at (100,100) pressed at cursor (398,299) stores (2,1).
            ptLast = New Point(Me.Location.X + Me.Width - Cursor.Position.X, Me.Location.Y + Me.Height - Cursor.Position.Y)
        Else : Me.MouseMoveForm(sender, e)
        End If
    End Sub

    Private Sub pbCabeceira_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbCabeceira.MouseUp
        Me.Cursor = Cursors.Default
        ' Each of the three controls clears ptLast on its own mouse-up, which is what ends a
        ' resize drag.
        ptLast = Nothing
    End Sub

    Private Sub pbCabeceira_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbCabeceira.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub pbEsquinaDereita_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbEsquinaDereita.MouseMove
        Me.Cursor = Cursors.SizeWE

        ' The cursor always shows SizeWE here, but the form only resizes once a press stored
        ' ptLast and the border is simulated.
        If ptLast = Nothing Or Not Utils.SimulateFormWithBorder() Then : Return
        End If
        Me.Size = New Size(Cursor.Position.X + ptLast.X - Me.Location.X, Cursor.Position.Y + ptLast.Y - Me.Location.Y)
    End Sub

    Private Sub pbEsquinaDereita_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso bAllowResize Then
            ptLast = New Point(Me.Location.X + Me.Width - Cursor.Position.X, Me.Location.Y + Me.Height - Cursor.Position.Y)
        End If
    End Sub

    Private Sub pbEsquinaDereita_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbEsquinaDereita.MouseUp
        Me.Cursor = Cursors.Default
        ptLast = Nothing
    End Sub

    Private Sub pbEsquinaDereita_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbEsquinaDereita.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub pbPe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbPe.MouseMove
        If Not bAllowResize Then : Return
        End If
        ' The 4-pixel corner zone is tested first so the corner shows the diagonal cursor. On a
        ' 200x20 control, (198,18) gives SizeNWSE and (100,19) gives SizeNS.
        If e.X >= sender.Width - 4 AndAlso e.Y >= sender.Height - 4 Then
            Me.Cursor = Cursors.SizeNWSE
        ElseIf e.Y >= sender.Height - 2 Then
            Me.Cursor = Cursors.SizeNS
        ElseIf e.X >= sender.Width - 2 Then
            Me.Cursor = Cursors.SizeWE
        Else : Me.Cursor = Cursors.Default
        End If

        If ptLast = Nothing Or Not Utils.SimulateFormWithBorder() Then : Return
        End If
        Me.Size = New Size(Cursor.Position.X + ptLast.X - Me.Location.X, Cursor.Position.Y + ptLast.Y - Me.Location.Y)
    End Sub

    Private Sub pbPe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button <> Windows.Forms.MouseButtons.Left Then : Return
        End If
        ' A press within 2 pixels of the right or bottom edge starts a resize, and any other press
        ' drags the form.
        If bAllowResize AndAlso (e.X >= sender.Width - 2 Or e.Y >= sender.Height - 2) Then
            ptLast = New Point(Me.Location.X + Me.Width - Cursor.Position.X, Me.Location.Y + Me.Height - Cursor.Position.Y)
        Else : Me.MouseMoveForm(sender, e)
        End If
    End Sub

    Private Sub pbPe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbPe.MouseUp
        Me.Cursor = Cursors.Default
        ptLast = Nothing
    End Sub

    Private Sub pbPe_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbPe.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MinimizarForm(ByVal sender As Object, ByVal e As EventArgs) Handles pbMinimizar.Click
        ' Also reached from the system menu, so the MinimizeBox check covers both paths.
        If Not MyBase.MinimizeBox Then : Return
        End If

        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub MaximizarForm(ByVal sender As Object, ByVal e As EventArgs) Handles pbMaximizar.Click
        MaximizeForm()
    End Sub

    Public Sub MaximizeForm()
        ' The first branch runs only with resizing allowed, so after any maximize bLastAllowResize
        ' is True and the restore branch proceeds. Maximizing turns bAllowResize off so edges
        ' cannot resize the full-screen form.
        If sizeFrmLast = Nothing Then
            If Not bAllowResize Then : Return
            End If

            sizeFrmLast = Me.Size
            ptFrmLast = Me.Location

            Me.Location = My.Computer.Screen.WorkingArea.Location
            Me.Size = My.Computer.Screen.WorkingArea.Size

            bLastAllowResize = bAllowResize
            bAllowResize = False
        Else
            If Not bLastAllowResize Then : Return
            End If

            Me.Size = sizeFrmLast
            Me.Location = ptFrmLast

            ' Resetting sizeFrmLast marks the form as not maximized for the next toggle and for
            ' the menu caption.
            sizeFrmLast = Nothing
            ptFrmLast = Nothing
            bAllowResize = bLastAllowResize
        End If
    End Sub

    Private Sub CerrarForm(ByVal sender As Object, ByVal e As EventArgs) Handles pbCerrar.Click
        Me.Close()
    End Sub

    Private Sub SetMinimumSize()
        If MyBase.ControlBox AndAlso Not bOnlyCloseBox Then
            ' The full set of caption buttons needs a 315-pixel minimum width, while a lone close
            ' box or no control box allows 275; the height is 140 in both cases.
            Me.MinimumSize = New Point(315, 140)
        Else : Me.MinimumSize = New Point(275, 140)
        End If
    End Sub
#End Region

End Class
