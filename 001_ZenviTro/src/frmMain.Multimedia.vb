Imports TorsaNix

Partial Public Class frmMain

    ''' <summary>
    ''' The extensions each eWith lists, between bars.
    ''' </summary>
    Private Shared ReadOnly k_aFileTypes() As String = {"|.jpg|.jpeg|.png|.gif|.bmp|", "|.wav|.mid|.midi|.mp3|.amr|.mmf|", "|.jar|.jad|"}

#Region "Multimedia: inicio"

    ''' <summary>
    ''' The first time the page opens: the columns of the file lists, the sound player and the roots of the folders.
    ''' </summary>
    Private Sub tcMain_SelectedIndexChangedMultimedia(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcMain.SelectedIndexChanged
        If tcMain.SelectedTab IsNot tpMultimedia OrElse snd IsNot Nothing Then Return
        dlgChangesAtTvFolders = New ChangesAtTvFolders(AddressOf ChangeAtTvFolders)
        dlgChangesAtlvFiles = New ChangesAtlvFiles(AddressOf ChangeAtlvFiles)
        snd = New UiUtils.Sounds.Sound
        AddHandler snd.Finished, Sub() SetSoundButtons(False)
        For Each lv As ListViewDrawed In New ListViewDrawed() {lvFilesImages, lvFilesSounds, lvFilesGames}
            For Each strColumn As String In New String() {"Column_Name", "Column_Size", "Column_Type", "Column_Date_Creation"}
                lv.Columns.AddColumnLanguage(strColumn, IIf(strColumn = "Column_Size", HorizontalAlignment.Right, HorizontalAlignment.Left))
            Next
        Next
        lvFilesImages.Columns.AddColumnLanguage("Dimensions")
        lvFilesSounds.Columns.AddColumnLanguage("Duration")
        UiUtils.Form.Form.ChangeColumnsLvText(Me, Nothing, scMultimedia.Panel2)
        SetWorkingWith(eWith.Images)
        txTextMultimedia_TextChanged(txTextMultimedia, e)
        thFolders = NewThread(AddressOf LoadRootFolders)
        thFolders.Start(Nothing)
    End Sub

    ''' <summary>
    ''' A background thread that reads resources and formats as the window does.
    ''' </summary>
    Private Function NewThread(ByVal start As Threading.ParameterizedThreadStart) As Threading.Thread
        Return New Threading.Thread(start) With {.IsBackground = True, .CurrentCulture = Threading.Thread.CurrentThread.CurrentCulture,
                                                 .CurrentUICulture = Threading.Thread.CurrentThread.CurrentUICulture}
    End Function

    Private Sub pbMultimediaWith_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbImagenes.Click, pbPolitonos.Click, pbJuegos.Click
        SetWorkingWith(IIf(sender Is pbImagenes, eWith.Images, IIf(sender Is pbPolitonos, eWith.Sounds, eWith.Games)))
    End Sub

    ''' <summary>
    ''' Shows the list (and the preview) of images, sounds or games, filled from the chosen folder.
    ''' </summary>
    Private Sub SetWorkingWith(ByVal eW As eWith)
        workingWith = eW
        pbImagenes.Image = IIf(eW = eWith.Images, My.Resources.Imagenes_Horizontal_Blue, My.Resources.Imagenes_Horizontal)
        pbPolitonos.Image = IIf(eW = eWith.Sounds, My.Resources.Politonos_Horizontal_Blue, My.Resources.Politonos_Horizontal)
        pbJuegos.Image = IIf(eW = eWith.Games, My.Resources.Juegos_Horizontal_Blue, My.Resources.Juegos_Horizontal)
        lvFilesImages.Visible = (eW = eWith.Images)
        lvFilesSounds.Visible = (eW = eWith.Sounds)
        lvFilesGames.Visible = (eW = eWith.Games)
        pbImageToSend.Visible = (eW = eWith.Images)
        pbSoundToSend.Visible = False
        For Each bu As Button In New Button() {buPlaySnd, buStopSnd, buPreviousSnd, buNextSnd}
            bu.Visible = (eW = eWith.Sounds)
        Next
        ShowFiles(eW)
    End Sub

#End Region

#Region "Multimedia: carpetas"

    ''' <summary>
    ''' Thread of the roots: My PC with the drives, the desktop and the documents.
    ''' </summary>
    Private Sub LoadRootFolders(ByVal oNothing As Object)
        Dim tnMyPc As New TreeNode(My.Resources.Forms.My_PC) With {.ImageKey = "MyPc", .SelectedImageKey = "MyPc"}
        For Each di As IO.DriveInfo In IO.DriveInfo.GetDrives
            tnMyPc.Nodes.Add(NewFolderNode(di.Name, di.RootDirectory.FullName, IIf(di.DriveType = IO.DriveType.Removable, "Disket", IIf(di.DriveType = IO.DriveType.CDRom, "Reader", "HD"))))
        Next
        BeginInvoke(dlgChangesAtTvFolders, Nothing, tnMyPc)
        BeginInvoke(dlgChangesAtTvFolders, Nothing, NewFolderNode(My.Resources.Forms.Desktop, Environment.GetFolderPath(Environment.SpecialFolder.Desktop), "Desktop"))
        BeginInvoke(dlgChangesAtTvFolders, Nothing, NewFolderNode(My.Resources.Forms.My_Documents, Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "MyDocuments"))
    End Sub

    ''' <summary>
    ''' A folder's node keeps its path in Tag; an empty child (no Tag) stands for the subfolders not read yet.
    ''' </summary>
    Private Function NewFolderNode(ByVal strText As String, ByVal strPath As String, ByVal strImage As String) As TreeNode
        Dim tn As New TreeNode(strText) With {.Tag = strPath, .ImageKey = strImage, .SelectedImageKey = IIf(strImage = "Folder", "FolderOpen", strImage)}
        tn.Nodes.Add("")
        Return tn
    End Function

    Private Sub tvFoldersMultimedia_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvFoldersMultimedia.BeforeExpand
        If e.Node.Nodes.Count <> 1 OrElse e.Node.Nodes(0).Tag IsNot Nothing Then Return
        e.Node.Nodes.Clear()
        ' The thread before only posts its nodes, so it ends without the window.
        If thFolders IsNot Nothing Then thFolders.Join()
        thFolders = NewThread(AddressOf LoadFolders)
        thFolders.Start(e.Node)
    End Sub

    ''' <summary>
    ''' Thread of the subfolders of a node (hidden ones left out).
    ''' </summary>
    Private Sub LoadFolders(ByVal tnParent As Object)
        Try
            For Each di As IO.DirectoryInfo In New IO.DirectoryInfo(tnParent.Tag).GetDirectories.OrderBy(Function(d) d.Name)
                If (di.Attributes And IO.FileAttributes.Hidden) = 0 Then BeginInvoke(dlgChangesAtTvFolders, tnParent, NewFolderNode(di.Name, di.FullName, "Folder"))
            Next
        Catch ex As Exception
            ' A folder that can't be read shows no subfolders.
        End Try
    End Sub

    ''' <summary>
    ''' Adds tnChild to tnParent, or as a root without tnParent.
    ''' </summary>
    Private Sub ChangeAtTvFolders(ByVal tnParent As TreeNode, ByVal tnChild As TreeNode)
        If tnParent Is Nothing Then tvFoldersMultimedia.Nodes.Add(tnChild) Else tnParent.Nodes.Add(tnChild)
    End Sub

    Private Sub tvFoldersMultimedia_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvFoldersMultimedia.AfterSelect
        If e.Node.Tag IsNot Nothing AndAlso Not IO.Directory.Exists(e.Node.Tag) Then Utils.ShowExclamation(My.Resources.Messages.Directory_not_found)
        ShowFiles(workingWith)
    End Sub

    ''' <summary>
    ''' The chosen folder as the first entry; Nothing there without a folder.
    ''' </summary>
    Friend Function GetCurrentPath() As String()
        Return New String() {CStr(tvFoldersMultimedia.SelectedNode?.Tag)}
    End Function

#End Region

#Region "Multimedia: archivos"

    ''' <summary>
    ''' Fills the images list again (frmImage calls it after saving in the chosen folder).
    ''' </summary>
    Friend Sub ShowImageFiles()
        ShowFiles(eWith.Images)
    End Sub

    Private Sub ShowFiles(ByVal eW As eWith)
        Dim lv As ListViewDrawed = Choose(eW + 1, lvFilesImages, lvFilesSounds, lvFilesGames)
        lv.Items.Clear()
        lv.LargeImageList.Images.Clear()
        ' The new thread takes the field before it starts: a thread that finds another in its field ends.
        Dim th As Threading.Thread = NewThread(AddressOf FillFiles)
        Select Case eW
            Case eWith.Images : thFilesImages = th
            Case eWith.Sounds : thFilesSounds = th
            Case Else : thFilesGames = th
        End Select
        If GetCurrentPath(0) <> Nothing Then th.Start(New Object() {lv, GetCurrentPath(0), eW})
    End Sub

    ''' <summary>
    ''' Thread of a list of files: {list, folder, eWith}. Name, size, type, creation date and the
    ''' dimensions of an image or the length of a sound, with a thumbnail.
    ''' </summary>
    Private Sub FillFiles(ByVal oParams As Object)
        Dim eW As eWith = oParams(2)
        Try
            For Each fi As IO.FileInfo In New IO.DirectoryInfo(oParams(1)).GetFiles.Where(Function(f) k_aFileTypes(eW).Contains("|" & f.Extension.ToLower & "|"))
                If Choose(eW + 1, thFilesImages, thFilesSounds, thFilesGames) IsNot Threading.Thread.CurrentThread Then Return
                Try
                    Dim strLast As String = Nothing
                    If eW = eWith.Images Then
                        Using im As Image = Image.FromFile(fi.FullName)
                            strLast = im.Width & "x" & im.Height
                        End Using
                    ElseIf eW = eWith.Sounds Then
                        strLast = snd.GetLength(fi.FullName)
                    End If
                    Dim strType As String = Choose(eW + 1, My.Resources.Forms.Image, My.Resources.Forms.Sound, My.Resources.Forms.Game) & " " & fi.Extension.Substring(1).ToUpper
                    Dim lvi As New ListViewItem(New String() {fi.Name, Utils.GetFileLengthToString(fi.Length), strType, fi.CreationTime.ToString, strLast}) With {.Name = fi.FullName}
                    BeginInvoke(dlgChangesAtlvFiles, oParams(0), lvi, UiUtils.Images.GetThumbImage(fi))
                Catch ex As Exception
                    ' A file that can't be read is left out.
                End Try
            Next
            BeginInvoke(dlgChangesAtlvFiles, oParams(0), Nothing, Nothing)
        Catch ex As Exception
            ' A folder that can't be read lists nothing.
        End Try
    End Sub

    ''' <summary>
    ''' Adds a file (its Name is its path) with its thumbnail; without a file, the list is complete
    ''' and its columns fit. A file that came late from a thread replaced since is left out.
    ''' </summary>
    Private Sub ChangeAtlvFiles(ByVal lvFiles As ListViewDrawed, ByVal lviFile As ListViewItem, ByVal imThumb As Image)
        If lviFile Is Nothing Then
            lvFiles.AutoResizeColumns()
        ElseIf Not lvFiles.Items.ContainsKey(lviFile.Name) AndAlso IO.Path.GetDirectoryName(lviFile.Name) = GetCurrentPath(0) Then
            If imThumb IsNot Nothing Then lvFiles.LargeImageList.Images.Add(lviFile.Name, imThumb)
            lviFile.ImageKey = lviFile.Name
            lvFiles.Items.Add(lviFile)
        End If
    End Sub

    ''' <summary>
    ''' The path of the file chosen in the list shown; Nothing without one.
    ''' </summary>
    Private Function GetSelectedFile() As String
        Dim lv As ListViewDrawed = Choose(workingWith + 1, lvFilesImages, lvFilesSounds, lvFilesGames)
        Return If(lv.SelectedItems.Count = 0, Nothing, lv.SelectedItems(0).Name)
    End Function

    Private Sub lvFilesImages_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFilesImages.SelectedIndexChanged
        If lvFilesImages.SelectedItems.Count = 0 Then pbImageToSend.Image = My.Resources.FondoInfoGris Else pbImageToSend.Image = UiUtils.Images.GetNewImageResized(lvFilesImages.SelectedItems(0).Name, pbImageToSend.Size)
    End Sub

    Private Sub lvFilesImages_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvFilesImages.MouseDoubleClick
        If lvFilesImages.SelectedItems.Count = 0 Then Return
        Dim frm As New frmImage(New IO.FileInfo(lvFilesImages.SelectedItems(0).Name), iDefaultIndexFormatImage:=cbImageFormat.SelectedIndex)
        frm.Show()
    End Sub

#End Region

#Region "Multimedia: sonidos"

    Private Sub lvFilesSounds_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFilesSounds.SelectedIndexChanged
        pbSoundToSend.Visible = (lvFilesSounds.SelectedItems.Count > 0)
        If pbSoundToSend.Visible Then pbSoundToSend.Image = UiUtils.Images.GetThumbImage(lvFilesSounds.SelectedItems(0).Name)
        SetSoundButtons(buStopSnd.Tag = 1)
    End Sub

    ''' <summary>
    ''' A button's Tag is 1 while it can act: Stop while a sound plays, Previous and Next when the list has one.
    ''' </summary>
    Private Sub SetSoundButtons(ByVal bPlaying As Boolean)
        Dim iIndex As Integer = If(lvFilesSounds.SelectedIndices.Count = 0, -1, lvFilesSounds.SelectedIndices(0))
        buStopSnd.Tag = IIf(bPlaying, 1, 0)
        buPreviousSnd.Tag = IIf(iIndex > 0, 1, 0)
        buNextSnd.Tag = IIf(iIndex >= 0 AndAlso iIndex < lvFilesSounds.Items.Count - 1, 1, 0)
        buStopSnd.BackgroundImage = IIf(bPlaying, My.Resources.ESStopActive, My.Resources.ESStop)
        buPreviousSnd.BackgroundImage = IIf(buPreviousSnd.Tag = 1, My.Resources.ESPreviousActive, My.Resources.ESPrevious)
        buNextSnd.BackgroundImage = IIf(buNextSnd.Tag = 1, My.Resources.ESNextActive, My.Resources.ESNext)
    End Sub

    Private Sub buPlaySnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buPlaySnd.Click
        If lvFilesSounds.SelectedItems.Count = 0 Then Return
        snd.Play(lvFilesSounds.SelectedItems(0).Name)
        SetSoundButtons(True)
    End Sub

    Private Sub buStopSnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buStopSnd.Click
        snd.StopPlay()
        SetSoundButtons(False)
    End Sub

    Private Sub buPreviousNextSnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buPreviousSnd.Click, buNextSnd.Click
        If sender.Tag <> 1 Then Return
        Dim lvi As ListViewItem = lvFilesSounds.Items(lvFilesSounds.SelectedIndices(0) + IIf(sender Is buNextSnd, 1, -1))
        lvi.Selected = True
        lvi.EnsureVisible()
        buPlaySnd_Click(sender, e)
    End Sub

#End Region

#Region "Multimedia: opciones de imagen"

    ''' <summary>
    ''' Keeps an image option of the account (after the login).
    ''' </summary>
    Private Sub UpdateImageOption(ByVal strProperty As String, ByVal oValue As Object)
        If valid IsNot Nothing Then Utils.UpdateOptionRegistry(valid.Cuenta, strProperty, oValue)
    End Sub

    Private Sub rbImageReDimensions_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbImageReDimensions.CheckedChanged
        pnPreferencesImages.Enabled = rbImageReDimensions.Checked
        UpdateImageOption("AlterDimensionsImage", rbImageReDimensions.Checked)
    End Sub

    Private Sub cbImageDimensions_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbImageDimensions.SelectedIndexChanged, cbImageDimensions.TextChanged
        PutImageDimensions(cbImageDimensions.Text)
    End Sub

    ''' <summary>
    ''' Puts dimensions "widthxheight" (NewDimensionsImage) in txImageWidth and txImageHeight.
    ''' </summary>
    Private Sub PutImageDimensions(ByVal strDimensions As String)
        If strDimensions Is Nothing OrElse Not strDimensions.Contains("x") Then Return
        txImageWidth.Text = strDimensions.Split("x"c)(0)
        txImageHeight.Text = strDimensions.Split("x"c)(1)
    End Sub

    ''' <summary>
    ''' The dimensions typed choose the same ones in cbImageDimensions, or none there.
    ''' </summary>
    Private Sub txImageDimensions_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txImageWidth.TextChanged, txImageHeight.TextChanged
        Dim strDimensions As String = txImageWidth.Text & "x" & txImageHeight.Text
        If cbImageDimensions.Text <> strDimensions Then cbImageDimensions.SelectedIndex = cbImageDimensions.Items.IndexOf(strDimensions)
        UpdateImageOption("NewDimensionsImage", strDimensions)
    End Sub

    Private Sub cbImageFormat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbImageFormat.SelectedIndexChanged, cbImageFormat.TextChanged
        UpdateImageOption("FormatImage", cbImageFormat.Text)
    End Sub

    Private Sub tbImageQuality_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbImageQuality.ValueChanged
        UpdateImageOption("QualityImageJPG", tbImageQuality.Value)
    End Sub

#End Region

#Region "Multimedia: envio"

    Private Sub buLoadBookMultimedia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buLoadBookMultimedia.Click
        LoadBookInLv(lvBookMultimedia)
    End Sub

    Private Sub buAddMultimedia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buAddMultimedia.Click, lvBookMultimedia.MouseDoubleClick
        AddSelectedToRecipients(lvBookMultimedia, rtxDestinatariosMultimedia)
    End Sub

    ''' <summary>
    ''' A text with characters outside GSM goes as Unicode.
    ''' </summary>
    Private Function IsUnicodeMultimedia() As Boolean
        Return TorsaNix.Utils.IsContentGSMValid(txTextMultimedia.Text, valid.DoubleChars) = TriState.False
    End Function

    Private Sub txTextMultimedia_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txTextMultimedia.TextChanged
        If valid Is Nothing Then Return
        Dim iLeft As Integer
        CountSMS(txTextMultimedia.Text, IsUnicodeMultimedia(), iLeft)
        txCaracteresMultimedia.Text = iLeft
    End Sub

    ''' <summary>
    ''' Pushes the chosen file with the text to each recipient; an image goes as the image options say, resized
    ''' and saved in their format to a temporary file.
    ''' </summary>
    Private Sub buSendMultimedia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buSendMultimedia.Click
        Dim strFile As String = GetSelectedFile()
        If strFile Is Nothing Then
            Utils.ShowExclamation(My.Resources.Messages.Select_file_to_send)
            Return
        ElseIf WarnEmptySendField(txRemiteMultimedia, rtxDestinatariosMultimedia, txTextMultimedia) Then
            Return
        End If

        If workingWith = eWith.Images AndAlso rbImageReDimensions.Checked Then
            If Val(txImageWidth.Text) < 1 OrElse Val(txImageHeight.Text) < 1 OrElse cbImageFormat.Text = "" Then
                Utils.ShowExclamation(My.Resources.Messages.Select_preference_options_image_to_send)
                Return
            End If
            Dim strTemp As String = IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetFileNameWithoutExtension(strFile) & "." & cbImageFormat.Text.ToLower)
            Using im As Image = UiUtils.Images.GetNewImageResized(New IO.FileInfo(strFile), New Size(Val(txImageWidth.Text), Val(txImageHeight.Text)), Brushes.White, Nothing, False)
                UiUtils.Images.SaveImageAs(im, strTemp, tbImageQuality.Value)
            End Using
            strFile = strTemp
        End If

        Dim caBook As ColOfAddress = GetBook()
        If caBook Is Nothing Then Return
        Dim caSendTo As ColOfAddress = GetRecipients(rtxDestinatariosMultimedia, caBook)
        If caSendTo Is Nothing Then Return
        Dim strResult As String = ""
        Utils.SetCursorWait()
        For Each adr As Address In caSendTo
            Try
                Call New sms_sendFilePush().Execute(txRemiteMultimedia.Text, adr.Number.Replace(" ", ""), txTextMultimedia.Text, strFile, IO.Path.GetFileName(strFile), Utils.GetMyIp, IsUnicodeMultimedia())
                strResult &= My.Resources.Messages.Sent_to & adr.ToString & vbCrLf
            Catch ex As Exception
                strResult &= My.Resources.Messages.Not_sent_to & adr.ToString & " " & ex.Message & vbCrLf
            End Try
        Next
        Utils.SetCursorDefault()
        PutCredito(TorsaNix.Utils.GetCredit)
        Utils.ShowInformation(strResult)
    End Sub

#End Region

End Class
