Imports System.Windows.Forms
Imports System.Windows
Imports System.Drawing.Drawing2D

Public Class frmTransToolTip

    Private htToolTipTexts As Collections.Hashtable = New Collections.Hashtable
    Private ctrlLast As Control 'controle que foi selecionado por último
    Private iMaxWidth As Integer = 0 'tamanho máximo da ToolTips
    Private brBackBrush As Brush = Nothing  'cor do Background
    Private cBorderColor As Color = Color.Empty  'cor da Borda
    Private brForeBrush As Brush = Nothing   'cor do texto
    Private cShadowColor As Color = Color.Empty 'cor da sombra
    Private iWeightShadow As Integer = 0               'deve ser maior que 0
    Private iWeightBorder As Integer = 0                    'deve ser maior ou igual a 0
    Private fTextFont As Font = Nothing                 'fonte usada para exibir o texto
    Private frmParent As Form = Nothing         'formulário ao qual pertence

    Public Sub AddToolTipToControlsInForm(ByVal frm As Form)
        frmParent = frm
        Owner = frmParent
        AddToolTipActions(frmParent)
    End Sub

    Private Sub AddToolTipActions(ByVal ctrlParent As Control)
        For Each ctrl As Control In ctrlParent.Controls
            setToolTip(ctrl)
            AddToolTipActions(ctrl)
        Next
    End Sub

    Public Property MaxWidth() As Integer
        Get
            Return iMaxWidth
        End Get
        Set(ByVal value As Integer)
            iMaxWidth = value
        End Set
    End Property

    Public Property BackBrush() As Brush
        Get
            Return brBackBrush
        End Get
        Set(ByVal value As Brush)
            brBackBrush = value
        End Set
    End Property

    Public Property BorderColor() As Color
        Get
            Return cBorderColor
        End Get
        Set(ByVal value As Color)
            cBorderColor = value
        End Set
    End Property

    Public Property ForeBrush() As Brush
        Get
            Return brForeBrush
        End Get
        Set(ByVal value As Brush)
            brForeBrush = value
        End Set
    End Property

    Public Property ShadowColor() As Color
        Get
            Return cShadowColor
        End Get
        Set(ByVal value As Color)
            cShadowColor = value
        End Set
    End Property

    Public Property WeightShadow() As Integer
        Get
            Return iWeightShadow
        End Get
        Set(ByVal value As Integer)
            iWeightShadow = value
        End Set
    End Property

    Public Property WeightBorder() As Integer
        Get
            Return iWeightBorder
        End Get
        Set(ByVal value As Integer)
            iWeightBorder = value
        End Set
    End Property

    Public Property TextFont() As Font
        Get
            Return fTextFont
        End Get
        Set(ByVal value As Font)
            fTextFont = value
        End Set
    End Property

    Public Property InitialDelay() As Integer
        Get
            Return tmShow.Interval
        End Get
        Set(ByVal value As Integer)
            tmShow.Interval = value
        End Set
    End Property

    Public Property DelayHide() As Integer
        Get
            Return tmHide.Interval
        End Get
        Set(ByVal value As Integer)
            tmHide.Interval = value
        End Set
    End Property

    'Setting the values of ToolTips to appear
    Public Sub setToolTip(ByVal sender As Control, ByVal str As String)
        'Add HashTable Name and the object
        Try
            ' Hashtable.Add throws on a key that is already present. The catch then replaces the
            ' text. Handlers are attached on every call, repeats included.
            htToolTipTexts.Add(sender, str)
        Catch ex As Exception
            If htToolTipTexts.Contains(sender) Then
                htToolTipTexts.Item(sender) = str
            End If
        End Try
        AddHandler sender.MouseEnter, AddressOf ShowMe
        AddHandler sender.MouseLeave, AddressOf HideMe
    End Sub

    Public Sub setToolTip(ByVal sender As Control)
        ' The key is the form name, a dot, then the control name. frmParent must already be set by
        ' AddToolTipToControlsInForm.
        Dim strText As String = My.Resources.ToolTips.ResourceManager.GetString(frmParent.Name & "." & sender.Name)
        ' In VB, comparing a string to Nothing is also true for an empty string, so a missing or
        ' empty resource leaves the control without handlers.
        If strText = Nothing Then Exit Sub
        AddHandler sender.MouseEnter, AddressOf ShowMe
        AddHandler sender.MouseLeave, AddressOf HideMe
    End Sub

    Private Sub ShowMe(ByVal sender As Object, ByVal e As EventArgs)
        ctrlLast = CType(sender, Control)
        tmShow.Enabled = True
    End Sub

    Private Sub HideMe(ByVal sender As Object, ByVal e As EventArgs)
        ' Leaving the control goes through the same stop-and-hide path, so it also cancels a show
        ' still waiting on InitialDelay.
        tmHide_Tick(tmHide, Nothing)
    End Sub

    Private Function GetGoodLocation() As Drawing.Point
        Dim ps As Drawing.Point = Cursor.Position

        'ficar em baixo do cursor.
        Dim pNew As New Drawing.Point(ps.X, CInt(ps.Y + Cursor.Current.Size.Height / 1.5))
        ' The tooltip sits two-thirds of a cursor height below the hotspot, so a 32-pixel cursor
        ' at y 100 gives y 121.
        If pNew.X < 0 Then pNew.X = 0
        If pNew.Y < 0 Then pNew.Y = 0

        'Adjusting working area
        If pNew.Y + Height - My.Computer.Screen.WorkingArea.Y > My.Computer.Screen.WorkingArea.Height Then
            ' Near the bottom of the work area the tooltip moves to sit fully above the cursor.
            ' Only the primary screen's work area is used. Height must already be current, so
            ' Paint sets Size first.
            pNew.Y = ps.Y - Height
        End If

        If pNew.X + Width - My.Computer.Screen.WorkingArea.X > My.Computer.Screen.WorkingArea.Width Then
            pNew.X = My.Computer.Screen.WorkingArea.Width - Width + My.Computer.Screen.WorkingArea.X
        End If

        'Returning Position
        Return pNew
    End Function

    'Event Timer Interval show for next timer (hide) - it's like an tick event on first level
    Private Sub tmShow_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmShow.Tick
        tmShow.Enabled = False
        tmHide.Enabled = True
        Show()
        frmParent.Select()
    End Sub

    'Event respond the tmHide event (on specific interval, the control will be disable and hide.
    Private Sub tmHide_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmHide.Tick
        tmHide.Enabled = False
        tmShow.Enabled = False
        Using g As Graphics = CreateGraphics()
            g.Clear(Color.Red)
        End Using
        Hide()
    End Sub

    Private Sub frmTransToolTip_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles MyBase.Paint
        If ctrlLast Is Nothing Then
            Hide()
            Exit Sub
        End If

        Dim strTipShow As String = My.Resources.ToolTips.ResourceManager.GetString(frmParent.Name & "." & ctrlLast.Name)
        If strTipShow = Nothing Then
            ' Resource text wins, and text from setToolTip(Control, String) is the fallback. With
            ' neither, nothing is drawn or resized.
            strTipShow = CStr(htToolTipTexts.Item(ctrlLast))
            If strTipShow = Nothing Then Exit Sub
        End If

        Dim g As Graphics = e.Graphics
        Dim szText As SizeF = g.MeasureString(strTipShow, fTextFont, iMaxWidth)

        Dim iDimensionsRectangle As Integer = 2 * iWeightBorder
        If iWeightShadow > 0 Then iDimensionsRectangle += iWeightShadow
        ' The window is the measured text plus both borders plus one shadow strip. Text of 100 by
        ' 20 with border 2 and shadow 3 gives 107 by 27.
        Size = New Size(CInt(szText.Width + iDimensionsRectangle), CInt(szText.Height + iDimensionsRectangle))

        Dim rf As New RectangleF(iWeightBorder, iWeightBorder, szText.Width + iWeightBorder * 2, szText.Height + iWeightBorder * 2)

        ' Clearing to the transparency key makes every unpainted pixel see-through, so the key
        ' must differ from the border and shadow colours.
        g.Clear(UpdateTransparencyKey())

        If iWeightShadow > 0 Then
            Using penShadow As New Pen(cShadowColor, iWeightShadow)
                g.DrawLine(penShadow, 1 + iWeightBorder, szText.Height + iWeightBorder + iWeightShadow, _
                                        szText.Width + iWeightBorder + iWeightShadow + CSng(iWeightShadow / 2), szText.Height + iWeightBorder + iWeightShadow)

                g.DrawLine(penShadow, szText.Width + iWeightBorder + iWeightShadow, 1 + iWeightBorder, _
                                        szText.Width + iWeightBorder + iWeightShadow, szText.Height + iWeightBorder + iWeightShadow + CSng(iWeightShadow / 2))
            End Using
        End If

        g.CompositingQuality = CompositingQuality.HighQuality

        ' A pen is centred on its path, so starting at half the border weight keeps the whole
        ' stroke inside the form. With weight 2 the outline starts at 1 and the stroke covers 0
        ' through text width + 4.
        Using penBorder As New Pen(cBorderColor, iWeightBorder)
            g.DrawRectangle(penBorder, CSng(iWeightBorder / 2), CSng(iWeightBorder / 2), szText.Width + iWeightBorder, szText.Height + iWeightBorder)
        End Using

        g.FillRectangle(brBackBrush, iWeightBorder, iWeightBorder, szText.Width, szText.Height)

        g.DrawString(strTipShow, fTextFont, brForeBrush, rf)
        g = Nothing

        'Atualiza a posição da tooltip da tela
        Location = GetGoodLocation()
    End Sub

    'Faz o cor da TransparencyKey mudar para não ser a mesma que a sombra, borda, etc..
    'Retorna a primeira cor que nem o cor de borda nem a cor de sombra
    Private Function UpdateTransparencyKey() As Color
        ' Color.Equals treats a named colour and the same ARGB value as different, so Color.Red
        ' does not equal Color.FromArgb(255, 0, 0). A clashing key is replaced by the clashing
        ' colour's red plus one (255 gives 0), green 2 and blue 3. The shadow check then runs against that new
        ' key.
        If cBorderColor.Equals(TransparencyKey) Then TransparencyKey = Color.FromArgb((cBorderColor.R + 1) Mod 256, 2, 3)
        If cShadowColor.Equals(TransparencyKey) Then TransparencyKey = Color.FromArgb((cShadowColor.R + 1) Mod 256, 2, 3)

        ' If a colour still clashes, the function exits with the default Color, Color.Empty, and
        ' Paint clears with that.
        If cBorderColor.Equals(TransparencyKey) Or cShadowColor.Equals(TransparencyKey) Then         'tira o conflito entre as cores
            Exit Function
        End If

        Return TransparencyKey
    End Function

End Class
