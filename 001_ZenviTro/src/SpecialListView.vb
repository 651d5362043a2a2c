''' <summary>
''' Shows a vertical, scrollable list of item panels. Each panel holds an optional picture and one
''' label per element of the item, and an optional separator panel fills the gap below it. AddItem
''' stacks each new panel at iTopPanel and then runs the SizeChanged logic, which sets iMaxWidth and
''' widens every panel, so new panels take the width from the last resize. Clicks on any panel,
''' label or picture select the whole panel, which stays in ctrlLastSelected. The wheel and the Up
''' and Down keys scroll the list, and Ctrl+C copies the selected item's text.
''' </summary>
<Serializable()> _
Public Class SpecialListView

#Region "Declarations"

    ''' <summary>
    ''' Y offset, in unscrolled coordinates, where the next item panel goes; AddItem advances it and
    ''' SizeChanged compares it with the client height to decide on scrolling.
    ''' </summary>
    Private iTopPanel As Integer = 1
    ''' <summary>
    ''' Panel painted in colorSelected; it gets its item's BackColor back when another panel is
    ''' chosen, and Ctrl+C reads its Tag.
    ''' </summary>
    Private ctrlLastSelected As Control = Nothing

    Private colorSelected As Color = Color.AliceBlue
    Private colorSeparator As Color = Color.Black

    ''' <summary>
    ''' Width given to every top-level panel; only SizeChanged recomputes it.
    ''' </summary>
    Private iMaxWidth As Integer = 0
    ''' <summary>
    ''' Gap between items; when positive, AddItem fills it with a separator panel of this height.
    ''' </summary>
    Private iHeightBetweenItems As Integer = 0
    ''' <summary>
    ''' Top of the last label placed, so an element with Column &gt; 0 can return to that row.
    ''' </summary>
    Private iLastTop As Integer = 0

    Private Enum TypePanel
        Item
        Separator
    End Enum
#End Region

#Region "Constructor"

    Public Sub New()

        ' Llamada necesaria al Diseñador de Windows Forms.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Read only in AddItem and CreatePanel, so panels already added keep their spacing.
    ''' </summary>
    Public Property GridLinesHeigth() As Integer
        Get
            Return Me.iHeightBetweenItems
        End Get
        Set(ByVal value As Integer)
            Me.iHeightBetweenItems = value
        End Set
    End Property

    ''' <summary>
    ''' Read when a separator is created, so existing separators keep their color.
    ''' </summary>
    Public Property GridLinesColor() As Color
        Get
            Return Me.colorSeparator
        End Get
        Set(ByVal value As Color)
            Me.colorSeparator = value
        End Set
    End Property

    Public Property SelectedColor() As Color
        Get
            Return Me.colorSelected
        End Get
        Set(ByVal value As Color)
            Me.colorSelected = value
        End Set
    End Property

    ''' <summary>
    ''' Delegates to ttImage, the tooltip that shows each picture's ImageToolTip.
    ''' </summary>
    Public Property BackColorToolTipImage() As Color
        Get
            Return Me.ttImage.BackColor
        End Get
        Set(ByVal value As Color)
            Me.ttImage.BackColor = value
        End Set
    End Property

    Public Property ForeColorToolTipImage() As Color
        Get
            Return Me.ttImage.ForeColor
        End Get
        Set(ByVal value As Color)
            Me.ttImage.ForeColor = value
        End Set
    End Property

#End Region

#Region "Subs and Functions"

    Public Sub ClearItems()

        ' Drops the tooltips registered for the pictures about to be disposed.
        ttImage.RemoveAll()
        ' Disposing a panel takes it out of the list, with its labels and picture; the designer's
        ' sample panels go too.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        ' The next item starts again at the top.
        Me.iTopPanel = 0
        ' ItemSelected and Ctrl+C would otherwise still reach a disposed panel.
        Me.ctrlLastSelected = Nothing

    End Sub

    ''' <summary>
    ''' Returns 3 px past the right edge of the rightmost child whose vertical span, edges included,
    ''' contains itop; e.g. a picture from 3 to 51 and a label from 60 to 140 on that row give 143,
    ''' an empty row gives 3.
    ''' </summary>
    Private Function GetLeft(ByVal pn As Panel, ByVal itop As Integer) As Integer

        Dim iLeft As Integer = 0

        For Each ctrl As Control In pn.Controls
            If ctrl.Top <= itop AndAlso ctrl.Top + ctrl.Height >= itop Then
                Dim pos As Integer = ctrl.Left + ctrl.Width
                iLeft = CInt(IIf(pos > iLeft, pos, iLeft))
            End If
        Next

        Return iLeft + 3

    End Function

    ''' <summary>
    ''' The picture is added first so that GetLeft places the labels to its right; elements with
    ''' Column 0 go below the previous label, the others beside it.
    ''' </summary>
    Public Sub AddItem(ByVal it As SpecialItem)

        ' -- Variables --
        Dim iTop As Integer
        ' The width comes from iMaxWidth, which SizeChanged sets. The top is moved by the scroll.
        Dim pnItem As Panel = CreatePanel(0, iTopPanel + Me.AutoScrollPosition.Y, TypePanel.Item)
        '---------

        Me.CreatePictureBox(it, pnItem)
        ' First row 3 px below the panel top, level with the picture.
        iTop = 3
        iLastTop = iTop

        For Each sit As SpecialItemElement In it.Elements
            ' CreateLabel moves iTop past each label through ByRef; going back to iLastTop keeps
            ' this element on the previous row.
            If sit.Column > 0 Then iTop = iLastTop
            Me.CreateLabel(sit, pnItem, iTop)
        Next

        ' -- Etiquetas --
        ' A picture taller than the labels sets the height.
        For Each ctrl As Control In pnItem.Controls
            ' A 64 px picture at top 3 (bottom 67) beside labels ending at 40 gives iTop 70 and a
            ' panel height of 73.
            iTop = Math.Max(iTop, ctrl.Bottom + 3)
        Next
        pnItem.Height = iTop + 3
        pnItem.Name = "Panel" & Me.Controls.Count
        pnItem.BackColor = it.BackColor
        ' ItemSelected restores the color from this Tag, and GetContentItem reads the elements
        ' from it.
        pnItem.Tag = it
        Me.Controls.Add(pnItem)

        ' -- Valores Generales --
        Me.iTopPanel += pnItem.Height + iHeightBetweenItems
        ' Scrolling turns on only once the stacked height passes the visible height.
        Me.AutoScroll = Me.iTopPanel > Me.ClientSize.Height
        ' The widths leave room for a scrollbar just shown, as on a resize.
        Me.SpecialListView_SizeChanged(Me, EventArgs.Empty)

        ' The separator sits just below the panel, whose Top already includes the scroll offset,
        ' and fills the gap just added to iTopPanel.
        If iHeightBetweenItems > 0 Then Me.Controls.Add(Me.CreatePanel(0, pnItem.Height + pnItem.Top, TypePanel.Separator))

    End Sub

    ''' <summary>
    ''' Item panels start 10 px high and handle clicks, while separators only take their color; both
    ''' forward the wheel and MouseEnter to this control.
    ''' </summary>
    Private Function CreatePanel(ByVal iLeft As Integer, ByVal iTop As Integer, ByVal iType As TypePanel) As Panel

        ' -- Panel --
        Dim pn As New Panel
        pn.Location = New Point(iLeft, iTop)
        Select Case iType
            Case TypePanel.Item
                pn.Size = New Size(Me.iMaxWidth, 10)
                pn.Name = "pnItem" & Me.Controls.Count
                AddHandler pn.MouseClick, AddressOf ItemSelected
            Case TypePanel.Separator
                pn.Size = New Size(iMaxWidth, Me.iHeightBetweenItems)
                pn.BackColor = Me.colorSeparator
                pn.Name = "pnSep" & Me.Controls.Count
        End Select
        AddHandler pn.MouseWheel, AddressOf Me.ScrollMouse
        AddHandler pn.MouseEnter, AddressOf Me.SpecialListView_MouseEnter

        Return pn

    End Function

    ''' <summary>
    ''' Places one element's label at iTop, MarginLeft past GetLeft (e.g. 143 + 5 = 148), and moves
    ''' iTop past it by its height plus 3.
    ''' </summary>
    Private Function CreateLabel(ByVal sit As SpecialItemElement, ByVal pnItem As Panel, ByRef iTop As Integer) As Label

        ' -- Label --
        Dim lbl As New Label
        lbl.AutoSize = True
        lbl.Location = New Point(GetLeft(pnItem, iTop) + sit.MarginLeft, iTop)
        lbl.BackColor = sit.BackColor
        lbl.BorderStyle = sit.Border
        lbl.Tag = sit
        If Not sit.Font Is Nothing Then
            lbl.Font = sit.Font
        Else
            lbl.Font = New Font(Me.Font, FontStyle.Regular)
        End If
        lbl.ForeColor = sit.ForeColor
        Select Case sit.TextAlignment
            Case HorizontalAlignment.Center
                lbl.TextAlign = ContentAlignment.MiddleCenter
            Case HorizontalAlignment.Left
                lbl.TextAlign = ContentAlignment.MiddleLeft
            Case HorizontalAlignment.Right
                lbl.TextAlign = ContentAlignment.MiddleRight
        End Select
        AddHandler lbl.MouseClick, AddressOf Me.ItemSelected
        AddHandler lbl.MouseWheel, AddressOf Me.ScrollMouse
        AddHandler lbl.MouseEnter, AddressOf Me.SpecialListView_MouseEnter
        AddHandler lbl.PreviewKeyDown, AddressOf Me.WhenKeyDown

        ' The text is measured before it is set; the height is needed later whenever AutoSize is
        ' turned off.
        Dim g As Graphics = lbl.CreateGraphics()
        Dim sz As SizeF = Nothing
        If sit.MultiLine Then
            ' Obtiene el espacio que le queda hasta el ancho máximo...
            ' Le quitamos... -3 del borde final del ancho del panel
            '                -8 del espacio con la anterior etiqueta.
            sz = g.MeasureString(sit.Text, lbl.Font, pnItem.Width - lbl.Left - 3 - 8)
        Else
            sz = g.MeasureString(sit.Text, lbl.Font)
        End If
        g.Dispose() : g = Nothing

        lbl.Text = sit.Text
        ' Added before the alignment below so its AutoSize width is known and MoveIsOver finds it
        ' among the panel's children.
        pnItem.Controls.Add(lbl)

        ' Cambiar el anclaje.
        ' Solo se anclará en la derecha si la etiqueta es de derechas.
        If sit.ItemAlignment <> HorizontalAlignment.Right Then
            ' Anchored on both sides so it stretches when SizeChanged widens the panel.
            lbl.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Else
            lbl.Anchor = AnchorStyles.Top Or AnchorStyles.Right

            ' Marks a point 4 px left of the label's laid-out position, where a covered label
            ' would be found.
            Dim ilastLeft As Integer = lbl.Left - 4
            ' Flush with a 3 px right margin: a 300 px panel and an 80 px label give left 217.
            lbl.Left = pnItem.Width - lbl.Width - 3

            ' SI pasa la importancia hay que cambiarle el tamaño a la de la izquierda...
            MoveIsOver(pnItem, ilastLeft, lbl.Left, lbl.Top, lbl)
            lbl.BringToFront()

        End If

        ' A label that would overrun the margin, or whose element sets MaxWidth, is cut to end at
        ' the margin; ellipsis is shown only without MaxWidth, and Math.Abs keeps the width
        ' non-negative.
        If lbl.Width >= pnItem.Width - lbl.Left - 3 Or sit.MaxWidth Then
            lbl.AutoSize = False
            lbl.Width = Math.Abs(pnItem.Width - lbl.Left - 3)
            lbl.Height = CInt(sz.Height)
            lbl.AutoEllipsis = Not sit.MaxWidth
        End If

        ' The extra height sits above the text, which is aligned to the bottom: height 15 plus
        ' MarginTop 6 gives 21.
        If sit.MarginTop > 0 Then
            lbl.AutoSize = False
            lbl.Height = CInt(sz.Height + sit.MarginTop)
            Select Case sit.TextAlignment
                Case HorizontalAlignment.Center
                    lbl.TextAlign = ContentAlignment.BottomCenter
                Case HorizontalAlignment.Left
                    lbl.TextAlign = ContentAlignment.BottomLeft
                Case HorizontalAlignment.Right
                    lbl.TextAlign = ContentAlignment.BottomRight
            End Select
        End If

        iLastTop = iTop
        iTop += lbl.Height + 3

        Return lbl

    End Function

    ''' <summary>
    ''' Shows the pressed key code in a message box; only labels are wired to it.
    ''' </summary>
    Private Sub WhenKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs)

        MsgBox("Presionaches... " & e.KeyCode)

    End Sub

    ''' <summary>
    ''' The label at (iLeft, itop) next to a moved right-aligned label is either shifted left to end
    ''' 3 px before iNewLeft, repeating along the row, or, if it is not right-aligned, shrunk with
    ''' ellipsis; e.g. iNewLeft 217 and left 148 give width 66.
    ''' </summary>
    Private Sub MoveIsOver(ByVal pnParent As Panel, ByVal iLeft As Integer, ByVal iNewLeft As Integer, ByVal itop As Integer, ByVal lblToExclude As Label)

        ' GetChildAtPoint returns the topmost child, so the moved label goes to the back to expose
        ' any label it covers.
        lblToExclude.SendToBack()
        Dim ctrl As Control = pnParent.GetChildAtPoint(New Point(iLeft, itop))
        If ctrl Is Nothing Then Exit Sub
        If Not ctrl.GetType Is GetType(Label) Then Exit Sub
        If ctrl Is lblToExclude Then Exit Sub
        Dim sit As SpecialItemElement = CType(ctrl.Tag, SpecialItemElement)

        If sit.ItemAlignment = HorizontalAlignment.Right Then
            iLeft = ctrl.Left
            ctrl.Left = iNewLeft - ctrl.Width - 3
            MoveIsOver(pnParent, iLeft - 4, ctrl.Left, ctrl.Top, CType(ctrl, Label))
        Else
            ctrl.AutoSize = False
            ctrl.Width = iNewLeft - ctrl.Left - 3
            CType(ctrl, Label).AutoEllipsis = True
        End If

    End Sub

    Private Sub CreatePictureBox(ByVal it As SpecialItem, ByVal pnItem As Panel)

        If it.Image Is Nothing Then Exit Sub

        ' Creamos el Item de la imagen...
        Dim pb As New PictureBox
        pb.Image = it.Image
        ' An empty Size shows the image at its natural size; any other size stretches it.
        If it.ImageSize = Nothing Then
            pb.SizeMode = PictureBoxSizeMode.AutoSize
        Else
            pb.SizeMode = PictureBoxSizeMode.StretchImage
            pb.Size = it.ImageSize
        End If
        pb.Location = New Point(3, 3)
        pb.BackColor = Color.Transparent
        ttImage.SetToolTip(pb, it.ImageToolTip)
        AddHandler pb.MouseClick, AddressOf Me.ItemSelected
        AddHandler pb.MouseWheel, AddressOf Me.ScrollMouse
        AddHandler pb.MouseEnter, AddressOf Me.SpecialListView_MouseEnter

        pnItem.Controls.Add(pb)

    End Sub

    ''' <summary>
    ''' Any click resolves to the top-level panel; clicking the selected one does nothing, and focus
    ''' is taken so PreviewKeyDown gets the keys.
    ''' </summary>
    Private Sub ItemSelected(ByVal sender As Object, ByVal e As MouseEventArgs)

        Dim ctrl As Control

        ctrl = GetParentItem(CType(sender, Control))

        If ctrlLastSelected Is ctrl Then Exit Sub

        If Not ctrl Is Nothing Then ctrl.BackColor = Me.colorSelected
        If Not Me.ctrlLastSelected Is Nothing Then Me.ctrlLastSelected.BackColor = ctrlLastSelected.Tag.BackColor
        Me.ctrlLastSelected = ctrl

        Me.Focus()

    End Sub

    ''' <summary>
    ''' Walks up the parents until it reaches a direct child of this control.
    ''' </summary>
    Private Function GetParentItem(ByVal ctrl As Control) As Control

        If ctrl.Parent Is Me Then
            Return ctrl
        Else
            Return GetParentItem(ctrl.Parent)
        End If

    End Function

    Private Sub SpecialListView_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        ' Focus is taken only when there is something to scroll, so the wheel reaches this
        ' control.
        If Not Me.VerticalScroll.Visible Then Exit Sub
        Me.Focus()
    End Sub

    Private Sub SpecialListView_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        ScrollMouse(sender, e)
    End Sub

    ''' <summary>
    ''' Scrolls the list by the wheel's delta: a notch down (-120) shows 120 px further down.
    ''' </summary>
    Public Sub ScrollMouse(ByVal Sender As Object, ByVal e As MouseEventArgs)
        ' The getter gives a negative Y, the setter takes a positive one: at Y -200 a delta of
        ' -120 gives 320, and at 50 a delta of 120 is clamped to 0.
        Me.AutoScrollPosition = New Point(0, Math.Max(0, -Me.AutoScrollPosition.Y - e.Delta))
    End Sub

    Private Sub SpecialListView_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown

        ' Up and Down act as one wheel notch of 120 each.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            Me.SpecialListView_MouseWheel(sender, New MouseEventArgs(MouseButtons.None, 0, MousePosition.X, MousePosition.Y, _
                                                                     CInt(IIf(e.KeyCode = Keys.Up, 120, -120))))
        ElseIf e.Control AndAlso e.KeyCode = Keys.C AndAlso Not Me.ctrlLastSelected Is Nothing Then
            ' If SetText fails, a second try clears the clipboard and sets Text data; a failure
            ' there is ignored.
            Try
                My.Computer.Clipboard.SetText(Me.GetContentItem)
            Catch ex As Exception
                Try
                    My.Computer.Clipboard.Clear()
                    My.Computer.Clipboard.SetData(DataFormats.Text, Me.GetContentItem)
                Catch ex2 As Exception

                End Try
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Joins the elements, Column 0 on a new line and the rest after a tab, then adds the image
    ''' tooltip; A(0), B(1), C(0) give "A", tab, "B", line break, "C", line break, tooltip.
    ''' </summary>
    Private Function GetContentItem() As String

        If ctrlLastSelected Is Nothing Then Return Nothing

        Dim str As String = Nothing

        For Each sit As SpecialItemElement In CType(ctrlLastSelected.Tag, SpecialItem).Elements
            str &= IIf(sit.Column = 0, vbCrLf, vbTab) & sit.Text
        Next

        ' Drops the separator the first element added before itself.
        If str.StartsWith(vbCrLf) Then str = str.Substring(vbCrLf.Length)
        If str.StartsWith(vbTab) Then str = str.Substring(vbTab.Length)

        str &= vbCrLf & CType(ctrlLastSelected.Tag, SpecialItem).ImageToolTip

        Return str

    End Function

    ''' <summary>
    ''' Called from AddItem as well as on resize; it sets every child panel, separators included, to
    ''' the new width, and the anchored labels follow.
    ''' </summary>
    Private Sub SpecialListView_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        Me.AutoScroll = Me.iTopPanel > Me.ClientSize.Height

        ' -- Calcular figuras según su anchura... --
        If Me.VerticalScroll.Visible Then
            ' With Width 300 and a metric of 17 this gives 281.
            Me.iMaxWidth = Me.Width - UiUtils.Form.Form.GetDimensionsElement(UiUtils.Form.Form.eSystemMetricsOf.SM_CYVSCROLL) - 2
        Else
            Me.iMaxWidth = Me.Width - 2
        End If

        For Each ctrl As Control In Me.Controls
            ctrl.Width = Me.iMaxWidth
        Next

    End Sub

#End Region

End Class
