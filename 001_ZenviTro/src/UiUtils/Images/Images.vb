' Builds fixed-size preview bitmaps from files, saves images in a format chosen by the file
' extension, and draws text cut to fit with an ellipsis. Both GetThumbImage overloads and the
' String version of GetNewImageResized pass their file to the FileInfo version with a one-pixel
' grey border and a white background. That method asks GetMaxImageSize for the fitted size, then
' centres the scaled picture on a canvas of the requested size.
Imports System.IO
Imports System.IO.File
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports ZenviTro.UiUtils.Form

Namespace UiUtils.Images
Module Images

    Public Function GetThumbImage(ByVal [file] As FileInfo) As Image
        ' The pen can be disposed when the call returns because the border is already drawn into
        ' the new bitmap.
        Using penBorder As New Pen(Globals.k_ColorFondoGris, 1)
            Return GetNewImageResized([file], Globals.k_ThumbSize, Brushes.White, penBorder, True)
        End Using
    End Function
    Public Function GetThumbImage(ByVal strPath As String) As Image
        Using penBorder As New Pen(Globals.k_ColorFondoGris, 1)
            Return GetNewImageResized(New FileInfo(strPath), Globals.k_ThumbSize, Brushes.White, penBorder, True)
        End Using
    End Function

    Public Function GetNewImageResized(ByVal strPath As String, ByVal szThumbSize As Size) As Image
        Using penBorder As New Pen(Globals.k_ColorFondoGris, 1)
            Return GetNewImageResized(New FileInfo(strPath), szThumbSize, Brushes.White, penBorder, True)
        End Using
    End Function

    ''' <summary>
    ''' Returns Nothing only when the file loads neither as an image nor as an associated icon,
    ''' after showing the error. A null brush or pen skips the background fill or the border.
    ''' </summary>
    Public Function GetNewImageResized(ByVal [file] As FileInfo, ByVal szThumbSize As Size, ByVal brushBackColor As Brush, ByVal penBorder As Pen, ByVal bGetThumb As Boolean) As Image
        Dim newBitmap As Bitmap
        Dim imgGraph As Graphics
        Dim imgOriginal As Image = Nothing
        Try
            imgOriginal = Image.FromFile([file].FullName)
        Catch ex As Exception
            ' A file that is not an image gets the icon the system associates with it as its
            ' preview.
            Try
                imgOriginal = Icon.ExtractAssociatedIcon([file].FullName).ToBitmap
            Catch ex2 As Exception
                Utils.ShowCritical(ex2.Message)
                Return Nothing
            End Try
        End Try
        Dim newImgSize As Size = GetMaxImageSize(imgOriginal.Size, szThumbSize)
        Dim imgNewImage As Image = CType(imgOriginal.Clone, Image)
        If newImgSize <> imgOriginal.Size Then
            imgNewImage.Dispose()
            ' bGetThumb picks GetThumbnailImage. Otherwise the picture is redrawn into a 32-bit
            ' ARGB bitmap and reloaded from a PNG stream, so the result no longer depends on
            ' bmpAux, which is disposed next.
            If bGetThumb Then
                imgNewImage = imgOriginal.GetThumbnailImage(newImgSize.Width, newImgSize.Height, Nothing, System.IntPtr.Zero)
            Else
                Dim bmpAux As New Bitmap(newImgSize.Width, newImgSize.Height, PixelFormat.Format32bppArgb)
                Dim gAux As Graphics = Graphics.FromImage(bmpAux)
                gAux.DrawImage(imgOriginal, 0, 0, newImgSize.Width, newImgSize.Height)
                Dim msAux As New MemoryStream
                bmpAux.Save(msAux, System.Drawing.Imaging.ImageFormat.Png)
                imgNewImage = Image.FromStream(msAux)
                bmpAux.Dispose()
                gAux.Dispose()
            End If
        End If
        ' Whichever branch produced imgNewImage, re-encoding it to PNG and reloading yields an
        ' image separate from imgOriginal. The stream stays open because an image loaded from a
        ' stream needs it for its lifetime.
        Dim stream As New MemoryStream
        imgNewImage.Save(stream, System.Drawing.Imaging.ImageFormat.Png)
        imgNewImage.Dispose()
        imgNewImage = Image.FromStream(stream)
        newBitmap = New Bitmap(szThumbSize.Width, szThumbSize.Height, PixelFormat.Format32bppArgb)
        imgGraph = Graphics.FromImage(newBitmap)
        imgGraph.SmoothingMode = SmoothingMode.AntiAlias
        imgGraph.InterpolationMode = InterpolationMode.HighQualityBicubic
        imgGraph.PixelOffsetMode = PixelOffsetMode.HighQuality

        Dim rectangle As New Rectangle(0, 0, szThumbSize.Width, szThumbSize.Height)
        If Not brushBackColor Is Nothing Then
            imgGraph.FillRectangle(brushBackColor, rectangle)
        End If
        ' A 100x75 picture on a 100x100 canvas is drawn at (0, 12): (100-75)/2 = 12.5, and CInt
        ' rounds halves to even.
        imgGraph.DrawImage(imgNewImage, CInt((szThumbSize.Width - imgNewImage.Width) / 2), CInt((szThumbSize.Height - imgNewImage.Height) / 2), imgNewImage.Width, imgNewImage.Height)
        If Not penBorder Is Nothing Then
            imgGraph.DrawRectangle(penBorder, rectangle)
        End If
        imgOriginal.Dispose()
        imgNewImage.Dispose()
        imgGraph.Dispose()
        Return newBitmap
    End Function

    ''' <summary>
    ''' Unless bForceMaxSize is set, a picture already inside szMax is returned unchanged. Otherwise
    ''' it is scaled to fit szMax with its aspect ratio kept, which can also enlarge it.
    ''' </summary>
    Public Function GetMaxImageSize(ByVal szOriginal As Size, ByVal szMax As Size, Optional ByVal bForceMaxSize As Boolean = False) As Size
        GetMaxImageSize = Size.Empty
        If Not bForceMaxSize AndAlso szOriginal.Width <= szMax.Width AndAlso szOriginal.Height <= szMax.Height Then
            Return szOriginal
        End If
        Dim decAnchoDestinoPreRedondeo As Decimal = (szOriginal.Width * szMax.Height) / szOriginal.Height
        Dim decAltoDestinoPreRedondeo As Decimal = (szOriginal.Height * szMax.Width) / szOriginal.Width
        ' For 400x300 into 100x100, the candidates are width 133.33 and height 75. Neither branch
        ' matches, so the last line returns 100x75. For 300x400, the candidate width is 75, so
        ' this branch returns 75x100.
        If szMax.Height >= szMax.Width AndAlso decAnchoDestinoPreRedondeo < szMax.Width Then
            Return New Size(Convert.ToInt32(decAnchoDestinoPreRedondeo), szMax.Height)
        ElseIf szMax.Height <= szMax.Width AndAlso decAltoDestinoPreRedondeo > szMax.Height Then
            Return New Size(Convert.ToInt32(decAnchoDestinoPreRedondeo), szMax.Height)
        End If
        Return New Size(szMax.Width, Convert.ToInt32(decAltoDestinoPreRedondeo))
    End Function

    Public Sub DrawString(ByVal gr As Graphics, ByVal strText As String, ByVal iTop As Integer, ByVal iMaxWidth As Integer, Optional ByVal iLeft As Integer = 10, Optional ByVal brBrush As Brush = Nothing)

        If brBrush Is Nothing Then brBrush = Brushes.Black
        Using fntTahoma As New Font("Tahoma", 11, FontStyle.Regular, GraphicsUnit.Pixel)
            ' Each pass removes every "..." (including any in the original text), drops the last
            ' character and appends "...": "Report" becomes "Repor...", then "Repo...". If the
            ' text runs out, an empty string is drawn.
            Do While gr.MeasureString(strText, fntTahoma).Width > iMaxWidth
                strText = Microsoft.VisualBasic.Strings.Replace(strText, "...", "")
                If strText = Nothing Then Exit Do
                strText = strText.Substring(0, strText.Length - 1) + "..."
            Loop
            gr.DrawString(strText, fntTahoma, brBrush, iLeft, iTop)
        End Using
    End Sub
    Public Sub SaveImageAs(ByVal im As Image, ByVal strPathFile As String, Optional ByVal iQuality As Integer = 0)
        Dim enc As ImageCodecInfo = Nothing
        For Each e As ImageCodecInfo In ImageCodecInfo.GetImageEncoders
            ' The upper-cased extension, dot included, must occur in the codec's extension list,
            ' e.g. ".JPG" in "*.JPG". The last match wins. A path without a dot makes
            ' Substring(-1) throw.
            If e.FilenameExtension.Contains(strPathFile.Substring(strPathFile.LastIndexOf(".")).ToUpper) Then 'jpg, jpeg, etc..
                enc = e
            End If
        Next
        If enc Is Nothing Then
            Throw New Exception(My.Resources.Messages.Not_supported_image_format)
        End If
        Dim strFormat As String = enc.MimeType
        Select Case strFormat
            Case "image/jpeg"
                Dim ep As New EncoderParameters(1)
                ' iQuality from 0 to 10 is scaled to the encoder's 0 to 100 range. The default 0
                ' gives the lowest quality.
                Dim eQ As New EncoderParameter(Encoder.Quality, CLng(iQuality * 10))
                ep.Param(0) = eQ '0-10
                im.Save(strPathFile, enc, ep)
            Case "image/png"
                im.Save(strPathFile, ImageFormat.Png)
            Case "image/gif"
                im.Save(strPathFile, ImageFormat.Gif)
            Case "image/bmp"
                im.Save(strPathFile, ImageFormat.Bmp)
            ' Encoders matched by extension but not listed here, such as TIFF, are rejected like
            ' unknown extensions.
            Case Else
                Throw New Exception(My.Resources.Messages.Not_supported_image_format)
        End Select
    End Sub
End Module
End Namespace
