''' <summary>
''' Muestra y trata imágenes. Puede hacer que varias instancias de imágenes se muestren, ya que no son modales.
''' </summary>
''' <remarks>Totalmente independiente.</remarks>
Public Class frmImage

#Region "Inner Types"
    Private Enum Accion
        RotateLeft = 0
        RotateRight = 1
        FlipVer = 2
        FlipHor = 3
    End Enum
#End Region

#Region "MyMembers"
    Private fiOrigin As IO.FileInfo = Nothing
    Private imShow As Bitmap = Nothing           'Muestra la imagen imposible de modificar por el usuario. Se oculta detrás de las imágenes con los cambios
    Private imOrigin As Bitmap = Nothing         'Imagen de origen que si está en disco se accede a ella pero si se usa también puede servir para su recuperación
    Private imForPaint As Bitmap = Nothing       'Muestra la imagen a pintar ya que para poderlo realizar no puede ser el picture quien tenga el control
    Private ptOrigin As Point = Point.Empty
    Private rectSelected As Rectangle = Rectangle.Empty
    Private bNotSetImage As Boolean = False 'True mientras se establece un tamaño nuevo. No permite reentrada
    Private bPossibleChanges As Boolean = False  'Se han hecho cambios, así que al accionar el cerrar, preguntar si se quieren guardar los cambios
    Private iNews As Integer = 1
    Private iDefaultIndex As String = Nothing
#End Region

#Region "New"
    ''' <summary>Muestra la imagen almacenada en fiImage o im, creando un nuevo form</summary>
    ''' <param name="fiImage">Objeto con datos del fichero de la imagen</param>
    ''' <param name="im">Imagen pata mostrar. Si es nothing coge fiImage</param>
    ''' <param name="strText">Texto alternativo a mostrar como cabecera; nothing o "" mostrará el nombre de fichero de la imagen.</param>
    ''' <param name="icon">Icono a mostrar como cabecera, por defecto el de Windows</param>
    Public Sub New(ByVal fiImage As IO.FileInfo,
                   Optional ByVal im As Image = Nothing,
                   Optional ByVal strText As String = Nothing,
                   Optional ByVal icon As Icon = Nothing,
                   Optional ByVal iDefaultIndexFormatImage As String = Nothing)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        pbImage.SuspendLayout()

        fiOrigin = fiImage
        ' Comparing a String with Nothing also matches "", so both values fall back to the file
        ' name.
        If strText = Nothing Then strText = fiOrigin.Name
        Me.Text = strText

        If icon Is Nothing Then
            If fiOrigin.Exists Then icon = Icon.ExtractAssociatedIcon(fiOrigin.FullName)
        End If
        Me.Icon = icon

        Me.ShowInTaskbar = True

        'Establecer la imagen de origen, que por conservar no se podrá modificar. Es solo para mostrar y restaurar
        Utils.SetCursorWait()
        If im Is Nothing Then
            Try
                im = Image.FromFile(fiOrigin.FullName)
            Catch ex As Exception
                Try
                    im = Icon.ExtractAssociatedIcon(fiOrigin.FullName).ToBitmap
                Catch ex2 As Exception
                    Utils.ShowCritical(ex2.Message)
                    ' The window then shows the program's blank picture.
                    im = My.Resources.FondoInfoGris
                End Try
            End Try
        End If
        'Se guarda su origen, asi se podrá recuperar aunque el fichero ya no esté o no sea una imagen
        imOrigin = im.Clone

        'Y guardar la imagen de referencia. Inmodificable por el usuario
        imShow = im.Clone
        ' The constructor owns the image it is given: it keeps clones and disposes the argument,
        ' so a caller must not use the image after passing it in. Disposing also frees the lock
        ' that Image.FromFile holds on the file.
        im.Dispose()
        im = Nothing

        'Averigua el tamaño máximo a mostrar para que quepa
        'Muestra la imagen en la pantalla y actualiza todo
        Me.ShowImageAndSetZoom(SetMaxSize(imShow.Size))
        Me.PutDimensions()
        pbImage.ResumeLayout(True)
        iDefaultIndex = iDefaultIndexFormatImage
        Utils.SetCursorDefault()
        AddHandler pbImage.MouseMove, AddressOf pbImage_MouseMove
    End Sub
#End Region

#Region "Control Events"

    Private Sub pbImage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                        Handles pbImage.MouseDown
        'Start selection:
        ptOrigin = e.Location
        System.Windows.Forms.Cursor.Current = Cursors.Cross
        ' The cut-out button stays hidden until a new selection exists.
        buCutOut.Visible = False
    End Sub

    Private Sub pbImage_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                        Handles pbImage.MouseUp
        Utils.SetCursorDefault()
        'Selection ended:
        ptOrigin = Nothing

    End Sub

    Private Sub pbImage_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        'The selection, inside the image shown, is drawn on a copy of imForPaint
        rectSelected = Rectangle.FromLTRB(Math.Min(ptOrigin.X, e.X), Math.Min(ptOrigin.Y, e.Y), Math.Max(ptOrigin.X, e.X), Math.Max(ptOrigin.Y, e.Y))
        rectSelected.Intersect(New Rectangle(Point.Empty, imForPaint.Size))
        Dim imSelection As Bitmap = imForPaint.Clone
        Using g As Graphics = Graphics.FromImage(imSelection)
            g.DrawRectangle(New Pen(Color.Red) With {.DashStyle = Drawing2D.DashStyle.Dash}, rectSelected)
        End Using
        If pbImage.Image IsNot imForPaint Then pbImage.Image.Dispose()
        pbImage.Image = imSelection
        buCutOut.Visible = (rectSelected.Width > 0 AndAlso rectSelected.Height > 0)
    End Sub

    Private Sub buRestore_Click(sender As System.Object, e As System.EventArgs) Handles buRestore.Click
        Dim sz As Size
        'Restaura la imagen original, lo cual significa regresar a la imagen origen PERO MANTENIENDO EL TAMAÑO
        Dim imAux As Image = Nothing

        ' The picture is reloaded from disk and cloned, so the file lock is released by the Dispose
        ' below. The memory copy is used when the file is gone or is not an image.
        Try
            imAux = Image.FromFile(fiOrigin.FullName)
        Catch ex As Exception
            imAux = imOrigin.Clone
        End Try
        'TamañoSalida = window size -2
        sz = New Size(pnImage.Width - 2, pnImage.Height - 2)
        ' The current displayed size is kept, so Restore does not change the zoom frame.
        If imForPaint IsNot Nothing Then
            sz = imForPaint.Size
        End If
        imShow = imAux.Clone
        imAux.Dispose()
        imAux = Nothing
        PutDimensions()
        Me.ShowImageAndSetZoom(sz)
    End Sub

    Private Sub buOriginalSize_Click(sender As System.Object, e As System.EventArgs) Handles buOriginalSize.Click
        ShowImageAndSetZoom(decPercent:=100)
    End Sub

    Private Sub buFitToWindow_Click(sender As System.Object, e As System.EventArgs) Handles buFitToWindow.Click
        'TamañoSalida = window size -2
        Me.ShowImageAndSetZoom(New Size(pnImage.Width - 2, pnImage.Height - 2))
    End Sub

    Private Sub buZoomUp_Click(sender As System.Object, e As System.EventArgs) Handles buZoomUp.Click
        ' Steps are 10 percentage points. A result of 0 or less is ignored, and values above
        ' nupZoom.Maximum are capped at 1000.
        ShowImageAndSetZoom(decPercent:=nupZoom.Value + 10)
    End Sub

    Private Sub buZoomDown_Click(sender As System.Object, e As System.EventArgs) Handles buZoomDown.Click
        ShowImageAndSetZoom(decPercent:=nupZoom.Value - 10)
    End Sub

    Private Sub nupZoom_ValueChanged(sender As System.Object, e As System.EventArgs) _
                        Handles nupZoom.ValueChanged
        ' ShowImageAndSetZoom sets nupZoom.Value itself. Without this guard, every programmatic
        ' change would raise this event and redraw again.
        If bNotSetImage Then Return
        Me.ShowImageAndSetZoom(decPercent:=nupZoom.Value)
    End Sub

    Private Sub buRotateLeft_Click(sender As System.Object, e As System.EventArgs) Handles buRotateLeft.Click
        DoWithImage(frmImage.Accion.RotateLeft)
    End Sub
    Private Sub buRotateRight_Click(sender As System.Object, e As System.EventArgs) Handles buRotateRight.Click
        DoWithImage(frmImage.Accion.RotateRight)
    End Sub
    Private Sub buFlipHor_Click(sender As System.Object, e As System.EventArgs) Handles buFlipHor.Click
        DoWithImage(frmImage.Accion.FlipHor)
    End Sub
    Private Sub buFlipVer_Click(sender As System.Object, e As System.EventArgs) Handles buFlipVer.Click
        DoWithImage(frmImage.Accion.FlipVer)
    End Sub

    Private Sub nupDimHeight_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nupDimHeight.ValueChanged
        If chkDimensions.Checked Then
            ' This keeps the aspect ratio. For an 800x600 image, a height of 300 gives a width of
            ' 800*300/600 = 400.
            nupDimWidth.Value = imShow.Width * nupDimHeight.Value / imShow.Height
        End If
    End Sub

    Private Sub chkDimensions_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkDimensions.CheckedChanged
        If sender.Checked Then
            ' Image 0 shows the linked-dimensions icon and image 1 the unlinked one, following the
            ' imDimensions key order.
            sender.imageindex = 0
        Else
            sender.imageindex = 1
        End If
    End Sub

    Private Sub nupDimWidth_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nupDimWidth.ValueChanged
        If chkDimensions.Checked Then
            nupDimHeight.Value = imShow.Height * nupDimWidth.Value / imShow.Width
        End If
    End Sub

    Private Sub buChange_Click(sender As System.Object, e As System.EventArgs) Handles buChange.Click
        'Change the image size according inputs 
        bPossibleChanges = True
        Dim imNews As New Bitmap(CInt(nupDimWidth.Value), CInt(nupDimHeight.Value), Imaging.PixelFormat.Format32bppArgb)
        Dim graph As Graphics = Graphics.FromImage(imNews)

        graph.DrawImage(imShow, 0, 0, nupDimWidth.Value, nupDimHeight.Value)
        graph.Dispose()

        imShow = imNews
        ' This shows the picture at its new pixel size.
        ShowImageAndSetZoom(imShow.Size)

    End Sub

    Private Sub buSave_Click(sender As System.Object, e As System.EventArgs) Handles buSave.Click
        'Only saves
        DoSaveImage()
    End Sub

    Private Sub buCutOut_Click(sender As System.Object, e As System.EventArgs) Handles buCutOut.Click
        'Se crea una nueva imagen
        If rectSelected = Rectangle.Empty Then
            'Nada que cortar
        Else
            Dim perCent As Decimal
            Dim imCortada As Bitmap
            'Como se pinto sobre imForPaint y en pantalla se muestra imVisual, hay que aplicar multiplicar o dividir
            '  con el porcentaje de las coordenadas físicas de la selección
            perCent = nupZoom.Value / 100
            With rectSelected
                Dim rectAux As Rectangle
                ' The selection is in displayed pixels, so it is divided by the zoom to reach
                ' imShow pixels. At 50% zoom, X=40 and Width=100 become X=80 and Width=200. The
                ' result must lie inside imShow, since Bitmap.Clone rejects areas outside the
                ' bitmap.
                rectAux = New Rectangle(.X / perCent,
                                        .Y / perCent,
                                        .Width / perCent,
                                        .Height / perCent)
                imCortada = imShow.Clone(rectAux, imShow.PixelFormat)
            End With

            'Y se crea una nueva imagen con los datos a cortar
            Dim fi As New IO.FileInfo(fiOrigin.FullName.Substring(0, fiOrigin.FullName.Length - fiOrigin.Extension.Length) & iNews & fiOrigin.Extension)
            ' The leading "*" marks the window as unsaved, so FormClosing asks before it closes.
            ' The new form also keeps a memory copy, which lets Restore work without a file on
            ' disk.
            Dim nuevoForm As New frmImage(fi, imCortada, "*" & fi.Name, Me.Icon, iDefaultIndex)
            nuevoForm.Show()
            ' The counter is per window, so successive cut-outs get distinct names.
            iNews += 1
        End If
        'Se deshacen los cambios en la imagen actual
        pbImage.Image = imForPaint
        buCutOut.Visible = False
    End Sub

#Region "Form Events"

    Private Sub frmImage_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        imShow.Dispose()
        imForPaint.Dispose()
        imShow = Nothing
        imForPaint = Nothing
    End Sub

    Private Sub frmImage_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A "*" title marks a cut-out that was never saved, and bPossibleChanges marks edits.
        If Me.Text.StartsWith("*") OrElse bPossibleChanges Then
            'Comprobar si se quieren guardar los cambios
            Select Case MsgBox(My.Resources.Messages.Ask_save_image, MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Cancel
                    e.Cancel = True
                Case MsgBoxResult.No
                Case MsgBoxResult.Yes
                    ' The window stays open unless the save returned Ok, so a cancelled dialog or
                    ' a failed write keeps the image.
                    e.Cancel = Not (DoSaveImage() = MsgBoxResult.Ok)
            End Select
        End If
    End Sub

    ''' <summary>Realiza el salvado de los datos de imagen actual en disco</summary>
    ''' <returns>Ok o Cancel</returns>
    ''' <remarks></remarks>
    Private Function DoSaveImage() As MsgBoxResult
        'Change the file into disk
        'Mostrar el diálogo de carpeta de salvados
        sfdImage.Title = My.Resources.Forms.Save_image
        sfdImage.InitialDirectory = fiOrigin.FullName.Replace(fiOrigin.Name, "")
        'Se establece el formato del fichero en la ventana de diálogo de salvado
        sfdImage.FilterIndex = iDefaultIndex + 1
        Dim bOk As Boolean = False
        ' OverwritePrompt is False, so this loop does the overwrite confirmation itself. It
        ' repeats until the name is new or the user confirms. Closing the dialog returns Cancel.
        While Not bOk
            If sfdImage.ShowDialog <> Windows.Forms.DialogResult.OK Then Return MsgBoxResult.Cancel
            'Mirar si ya existe
            If IO.File.Exists(sfdImage.FileName) Then
                bOk = MsgBox(Utils.ReplaceTokens(My.Resources.Messages.Confirm_overwrite, sfdImage.FileName),
                             MsgBoxStyle.YesNo + MsgBoxStyle.Question,
                             My.Resources.Forms.Save_image) = MsgBoxResult.Yes
            Else : bOk = True
            End If
        End While

        Utils.SetCursorWait()

        ' From here until imForPaint is reassigned below, it refers to a disposed bitmap. The save
        ' itself works only from imShow.
        pbImage.Image = imForPaint.Clone
        imForPaint.Dispose()
        GC.Collect()

        Dim mrResult As MsgBoxResult = MsgBoxResult.Ok
        Try
            UiUtils.Images.Images.SaveImageAs(imShow, sfdImage.FileName, TrackBar1.Value)
            ' After a successful save, the window refers to the saved file and its title loses any
            ' "*".
            bPossibleChanges = False
            fiOrigin = New IO.FileInfo(sfdImage.FileName)
            Me.Text = fiOrigin.Name
            Me.Icon = Icon.ExtractAssociatedIcon(fiOrigin.FullName)
            ' The directory part is taken without a trailing separator. It is compared exactly
            ' with the first entry from frmMain.GetCurrentPath, and the main list is refreshed
            ' only when they match.
            If IO.Path.GetDirectoryName(sfdImage.FileName) = frmMain.GetCurrentPath(0) Then
                frmMain.ShowImageFiles()
            End If
        Catch ex As Exception
            Utils.ShowCritical(My.Resources.Messages.Not_save_file_in_use)
            mrResult = MsgBoxResult.Cancel
            ' This clears the name so the next save dialog does not offer the failed one.
            sfdImage.FileName = Nothing
        End Try
        imForPaint = pbImage.Image

        Utils.SetCursorDefault()
        Return mrResult
    End Function

    Private Sub frmImage_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'For being available the use of help
        HelpProvider1.HelpNamespace = My.Resources.Resources.ManualPath
    End Sub

    Private Sub LocatepbImage(sender As System.Object, e As System.EventArgs) Handles Me.SizeChanged, pbImage.SizeChanged
        If sender.GetType() Is GetType(frmGeneric) AndAlso Not sender.visible Then Return
        'Centers image in pnImage when pbImage is narrower or lower than the panel
        'Horizontal
        If pbImage.Width < pnImage.Width Then
            ' The scroll is reset first because centering is measured from the unscrolled origin.
            pnImage.AutoScrollPosition = New Point(0, pnImage.AutoScrollPosition.Y)
            ' The -2 allows for the panel's one-pixel FixedSingle border on each side. For
            ' example, a 502 wide panel with a 300 wide box gives Left = 100.
            pbImage.Left = (pnImage.Width - 2 - pbImage.Width) / 2
        End If
        'Vertical
        If pbImage.Height < pnImage.Height Then
            pnImage.AutoScrollPosition = New Point(pnImage.AutoScrollPosition.X, 0)
            pbImage.Top = (pnImage.Height - 2 - pbImage.Height) / 2
        End If
    End Sub
#End Region

#End Region


#Region "My Procedures"
    ''' <summary>Realiza rotaciones y giros de imágenes</summary>
    ''' <param name="eAccion">Qué realizar</param>
    ''' <remarks></remarks>
    Private Sub DoWithImage(ByVal eAccion As frmImage.Accion)
        bPossibleChanges = True

        Dim imWork As Bitmap = Nothing
        Dim aPt() As Point = Nothing
        Dim szFinal As New Size

        ' DrawImage with three points maps the source's upper-left, upper-right and lower-left
        ' corners to these destinations.
        Select Case eAccion
            Case frmImage.Accion.FlipVer
                'imagen del mismo tamaño real
                imWork = New Bitmap(imShow.Width, imShow.Height, Imaging.PixelFormat.Format32bppArgb)
                'Rotate y
                'Se establecen los puntos corresp. l/b, r/b, l/t
                aPt = {New Point(0, imShow.Height), New Point(imShow.Width, imShow.Height), New Point(0, 0)}
                'A para la salida en el form la imagen con el zoom,que se calcula en referencia a imShow
                szFinal = pbImage.Size

            Case frmImage.Accion.FlipHor
                'imagen del mismo tamaño real
                imWork = New Bitmap(imShow.Width, imShow.Height, Imaging.PixelFormat.Format32bppArgb)
                'Rotate x
                'Se establecen los puntos corresp. r/t, l/t, r/b
                aPt = {New Point(imShow.Width, 0), New Point(0, 0), New Point(imShow.Width, imShow.Height)}
                'A para la salida en el form la imagen con el zoom,que se calcula en referencia a imShow
                szFinal = pbImage.Size

            ' The rotation swaps width and height. A 400x300 image becomes a 300x400 bitmap, and
            ' its upper-left corner lands at (0,400).
            Case frmImage.Accion.RotateLeft
                'imagen del mismo tamaño al revés de la de origen
                imWork = New Bitmap(imShow.Height, imShow.Width, Imaging.PixelFormat.Format32bppArgb)
                'Se establecen los puntos corresp. l/b, l/t, r/b
                aPt = {New Point(0, imShow.Width), New Point(0, 0), New Point(imShow.Height, imShow.Width)}
                'A para la salida en el form la imagen con el zoom,que se calcula en referencia a imShow
                szFinal = (New Size(pbImage.Height, pbImage.Width))

            Case frmImage.Accion.RotateRight
                'imagen del mismo tamaño al revés de la de origen
                imWork = New Bitmap(imShow.Height, imShow.Width, Imaging.PixelFormat.Format32bppArgb)
                'Se establecen los puntos corresp. r/t, r/b, l/t
                aPt = {New Point(imShow.Height, 0), New Point(imShow.Height, imShow.Width), New Point(0, 0)}
                'A para la salida en el form la imagen con el zoom,que se calcula en referencia a imShow
                szFinal = (New Size(pbImage.Height, pbImage.Width))

        End Select

        Dim graph As Graphics
        graph = Graphics.FromImage(imWork)
        'Provoca que lo realizado antes sea menos proclive a las pérdidas visuales
        graph.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        graph.DrawImage(imShow, aPt)
        graph.Dispose()

        'Preparar el nuevo formato
        imShow.Dispose()
        imShow = imWork
        PutDimensions()
        Me.ShowImageAndSetZoom(szFinal) 'No hay porqué establecer las dimensiones
    End Sub

    ''' <summary>Muestra el la imagen de origen en el picture box</summary>
    ''' <param name="sz">Tamaño máximo de salida a mostrar. Puede averiguarlo esta rutina o el caller si lo cambia.
    ''' El tamaño de la imagen se reescala al mismo, cuando se sale del bucle In debe ser más pequeña o igual que el tamaño de salida.. Si no se actualiza 'percent'</param>
    ''' <param name="decPercent">Porcentaje para mostrar el tamaño de la imagen, averigua ambos tamaños</param>
    ''' <remarks></remarks>
    Private Sub ShowImageAndSetZoom(Optional ByVal sz As Size = Nothing, Optional ByVal decPercent As Decimal = Nothing)
        If imShow Is Nothing Then Exit Sub
        Dim szImReleased As Size

        bNotSetImage = True

        'Averigua los tamaños que se pueden mostrar
        If decPercent > 0 Then
            nupZoom.Value = Math.Min(decPercent, nupZoom.Maximum)
        ElseIf sz <> Nothing Then
            szImReleased = UiUtils.Images.Images.GetMaxImageSize(imShow.Size, sz, True)
            ' The zoom is taken from the fitted width. For example, a 2000 px wide image fitted
            ' into 500 px gives 25.
            nupZoom.Value = (szImReleased.Width * 100) / imShow.Width
        End If

        'Muestra la imagen anterior sin actualizar el porcentaje, es solo para mostrar
        SetPictureBoxImage(New Size(imShow.Width * nupZoom.Value / 100, imShow.Height * nupZoom.Value / 100))

        bNotSetImage = False
    End Sub

    ''' <summary>
    ''' Asigna una imagen ajustada a un picture box en función de su tamaño.
    ''' Utiliza los datos que se hayan asignado. Si hay porcentaje,muestra dicho tamaño en el control.
    ''' </summary>
    ''' <param name="szSize">Si está establecido, obliga a mostrar un tamaño de imagen determinado</param>
    ''' <remarks>Solo asigna la imagen en el picture sin fijar los datos de los controles de la imagen con datos reales, es solo para mostrar.</remarks>
    Private Sub SetPictureBoxImage(szSize As Size)
        ' Bitmap cannot be created with a zero or negative size. The size is checked again after
        ' fitting.
        If szSize.Width <= 0 Or szSize.Height <= 0 Then Exit Sub
        szSize = UiUtils.Images.Images.GetMaxImageSize(imShow.Size, szSize, True)
        If szSize.Width <= 0 Or szSize.Height <= 0 Then Exit Sub
        pbImage.SuspendLayout()

        'Crea la imagen en el tamaño final
        Dim imZoomed As New Bitmap(szSize.Width, szSize.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim g As Graphics = Graphics.FromImage(imZoomed)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.DrawImage(imShow, 0, 0, szSize.Width, szSize.Height)
        pbImage.Image = imZoomed
        If imForPaint IsNot Nothing Then imForPaint.Dispose()
        'MOVE PICTURE BOX to ZERO if the image is bigger than the panel. Centering is done in pbImage.SizeChanged.
        If szSize.Width > pnImage.Width AndAlso pbImage.Width < pnImage.Width Then
            ' A box larger than the panel starts at the origin so that scrolling covers all of it.
            ' Smaller boxes are centered by LocatepbImage.
            pbImage.Left = 0
        End If
        If szSize.Height > pnImage.Height AndAlso pbImage.Height < pnImage.Height Then
            pbImage.Top = 0
        End If
        pbImage.Size = szSize
        g.Dispose()
        'Y en la imagen hay que almacenar la imagen con todos los datos y la pantalla,que se usará para movidas
        imForPaint = pbImage.Image
        pbImage.ResumeLayout(True)
    End Sub

    Private Sub PutDimensions()
        ' Unlinking first stops each ValueChanged handler from rescaling the other box from a
        ' half-updated pair. Relinking afterwards restores aspect-locked editing. Both values must
        ' fit the 9999 Maximum, or NumericUpDown throws.
        chkDimensions.Checked = False
        nupDimHeight.Value = imShow.Height
        nupDimWidth.Value = imShow.Width
        chkDimensions.Checked = True
    End Sub

    Private Function SetMaxSize(ByVal szSize As Size) As Size
        'Averigua que tamaño máximo tiene. Puede incrementar el grandor de la imagen pero no más allá que la pantalla
        Dim rectArea As Rectangle = My.Computer.Screen.WorkingArea
        Dim sz As Size = rectArea.Size
        ' This is the largest panel interior the screen's working area allows after the form's
        ' margins around pnImage.
        Dim szMaxDisplay As New Size(sz.Width - pnImage.Left - (Me.Width - pnImage.Right),
                                     ((My.Computer.Screen.WorkingArea.Size.Height) - pnImage.Top - (Me.Height - pnImage.Bottom)))

        'Si szSize(tamaño imagen) es más pequeña que el display
        If szSize.Width <= pnImage.Width - 2 AndAlso
           szSize.Height <= pnImage.Height - 2 Then
            'no toca incrementar el tamaño del form
            Return szSize
        Else
            'Si la imagen es más pequeña que el usabl volcado en el display
            If szSize.Width <= szMaxDisplay.Width AndAlso
               szSize.Height <= szMaxDisplay.Height Then
                ' The form grows by the amount the image exceeds the panel interior. A 600 px
                ' image in a 400 px interior adds 200.
                Me.Width += (szSize.Width - (pnImage.Width - 2))
                Me.Height += (szSize.Height - (pnImage.Height - 2))
            Else
                Me.MaximizeForm()
            End If
            ' After any resize, the panel interior becomes the target display size.
            Return New Size(pnImage.Width - 2, pnImage.Height - 2)
        End If
    End Function

    Private Sub frmImage_VisibleChanged(sender As Object, e As System.EventArgs) Handles Me.VisibleChanged

    End Sub

#End Region

End Class
