Imports System.IO
Imports System.Reflection
Imports M = ZenviTro.My.Resources.Messages

''' <summary>The multimedia page: its folders and files, frmImage, the sounds and the file push.</summary>
Public Class MultimediaTests
    Implements IDisposable

    ''' <summary>
    ''' A folder of the test's own: a 200x100 png, a 30x40 bmp and a wave sound of 2 s; in My Documents, the
    ''' tests' home (test.sh makes one a run), not in the machine's crowded temp folder.
    ''' </summary>
    Private ReadOnly strDir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "zt" & Guid.NewGuid.ToString("N").Substring(0, 8))

    ''' <summary>
    ''' xUnit builds the class anew for each test and calls Dispose after it, so every test starts
    ''' with just these three files. Files that one test adds never reach another.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(strDir)
        ' The two sizes make the dimensions checkable: the png shows as "200x100", and rotated it
        ' becomes 100x200.
        Using bmp As New Bitmap(200, 100)
            bmp.Save(Path.Combine(strDir, "foto.png"), Imaging.ImageFormat.Png)
        End Using
        Using bmp As New Bitmap(30, 40)
            bmp.Save(Path.Combine(strDir, "icono.bmp"), Imaging.ImageFormat.Bmp)
        End Using
        ' Two seconds at 8000 bytes a second gives 16000 data bytes, so the whole file is 44 +
        ' 16000 = 16044 bytes.
        WriteWave("tono.wav", 2)
    End Sub

    ''' <summary>A wave sound of the seconds given (8000 bytes a second) in the test's folder.</summary>
    Private Sub WriteWave(ByVal strName As String, ByVal iSeconds As Integer)
        ' The file is a plain 44-byte PCM wave header followed by the data. It is mono at 8000
        ' samples a second with 8 bits a sample, so one byte is one sample and 8000 bytes last one
        ' second.
        Using bw As New BinaryWriter(File.Create(Path.Combine(strDir, strName)))
            ' The RIFF size counts the 36 header bytes after that field plus the data; for 2 s
            ' that is 16036. BinaryWriter writes each Integer as 4 little-endian bytes, as the
            ' format requires.
            bw.Write("RIFF".ToCharArray) : bw.Write(36 + 8000 * iSeconds) : bw.Write("WAVEfmt ".ToCharArray) : bw.Write(16)
            ' In order these are: format 1 (PCM), 1 channel, sample rate 8000, byte rate 8000,
            ' block align 1, and 8 bits a sample.
            bw.Write(CShort(1)) : bw.Write(CShort(1)) : bw.Write(8000) : bw.Write(8000) : bw.Write(CShort(1)) : bw.Write(CShort(8))
            ' The data are zero bytes, 8000 for each second.
            bw.Write("data".ToCharArray) : bw.Write(8000 * iSeconds) : bw.Write(New Byte(8000 * iSeconds - 1) {})
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Deleting recursively also removes the files that tests add, such as girada.png,
        ' corto.wav and largo.wav.
        Directory.Delete(strDir, True)
    End Sub

    ''' <summary>Opens the multimedia page and, in its tree, the folder through My Documents, as a user does.</summary>
    Private Sub OpenFolder(ByVal frm As frmMain)
        frm.tcMain.SelectedTab = frm.tpMultimedia
        Dim tv As TreeView = frm.tvFoldersMultimedia
        ' The tree fills in the background, so the test waits for its three roots; the walk starts
        ' from the third.
        Assert.True(Ui.WaitFor(Function() tv.Nodes.Count = 3))
        ' fnHolds is true for a node whose Tag is strDir itself or a folder above it. Adding the
        ' separator after trimming stops a sibling such as "zt12" from matching a folder named
        ' "zt1234".
        Dim fnHolds As Func(Of TreeNode, Boolean) = Function(tn) tn.Tag IsNot Nothing AndAlso (strDir = CStr(tn.Tag) OrElse strDir.StartsWith(CStr(tn.Tag).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar))
        Dim tnFolder As TreeNode = tv.Nodes(2)
        ' Each pass expands the node, waits until its children include one that holds strDir, and
        ' moves to the deepest such child. The walk stops when it reaches strDir.
        Do Until CStr(tnFolder.Tag) = strDir
            tnFolder.Expand()
            ' Each pass gets a fresh local, so the wait's lambda keeps a fixed node rather than
            ' the variable reassigned below.
            Dim tnParent As TreeNode = tnFolder
            Assert.True(Ui.WaitFor(Function() tnParent.Nodes.Cast(Of TreeNode).Any(fnHolds)))
            ' Among the matching children, the one with the longest Tag is the deepest folder.
            tnFolder = tnParent.Nodes.Cast(Of TreeNode).Where(fnHolds).OrderBy(Function(tn) CStr(tn.Tag).Length).Last
        Loop
        tv.SelectedNode = tnFolder
    End Sub

    ''' <summary>Disposes the window with its tooltip, whose timer would otherwise still select the disposed window.</summary>
    Private Shared Sub Close(ByVal frm As frmMain)
        ' Ui.Field reads the private tooltip field, which is a Form of its own.
        CType(Ui.Field(frm, "tooltip"), Form).Dispose()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' The texts come back in column order: the item's own text first, then each subitem.
    ''' </summary>
    Private Shared Function Texts(ByVal lvi As ListViewItem) As String()
        Return lvi.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray
    End Function

    <Fact>
    Public Sub AFolderListsItsImagesAndSoundsWithTheirColumns()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("multimedia1")
                   OpenFolder(frm)
                   ' The png and the bmp are listed as images; the wave file is not.
                   Assert.True(Ui.WaitFor(Function() frm.lvFilesImages.Items.Count = 2))
                   Assert.Equal({"Nombre", "Tamaño", "Tipo", "Fecha de creación", "Dimensiones"}, CType(frm.lvFilesImages, ListView).Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
                   Dim fi As New FileInfo(Path.Combine(strDir, "foto.png"))
                   ' Rows are keyed by the file's full path. The size text comes from Utils, so it
                   ' follows the program's own format.
                   Assert.Equal({"foto.png", Utils.GetFileLengthToString(fi.Length), "Imagen PNG", fi.CreationTime.ToString, "200x100"}, Texts(frm.lvFilesImages.Items(fi.FullName)))
                   ' The thumbnail list uses the same full-path key.
                   Assert.True(frm.imFilesImages.Images.ContainsKey(fi.FullName))
                   frm.lvFilesImages.Items(fi.FullName).Selected = True
                   ' Selecting the row puts a preview sized exactly to its picture box.
                   Assert.Equal(frm.pbImageToSend.Size, frm.pbImageToSend.Image.Size)

                   ' Clicking pbPolitonos swaps the image list for the sound list.
                   Ui.Raise(frm.pbPolitonos, "Click")
                   Assert.True(frm.lvFilesSounds.Visible AndAlso Not frm.lvFilesImages.Visible)
                   Assert.True(Ui.WaitFor(Function() frm.lvFilesSounds.Items.Count = 1))
                   ' 16044 bytes / 1024 = 15.668, shown as "15,67 KB".
                   Assert.Equal({"tono.wav", "15,67 KB", "Sonido WAV"}, Texts(frm.lvFilesSounds.Items(0)).Take(3))
                   ' The duration column reads 16000 bytes / 8000 a second = 2, shown as "2''".
                   Assert.Equal("2''", frm.lvFilesSounds.Items(0).SubItems(4).Text)
                   Close(frm)
               End Sub)
    End Sub

    <Fact>
    Public Sub FrmImageRotatesAndSavesAnImageAndTheImagesListRefreshes()
        ' The saved file lies in the test's folder, so Dispose removes it.
        Dim strSaved As String = Path.Combine(strDir, "girada.png")
        Ui.Run(Sub()
                   Close(Ui.OpenMain("multimedia2"))
                   ' frmImage refreshes the program's main window, the default instance.
                   Dim frm As frmMain = Global.ZenviTro.My.MyProject.Forms.frmMain
                   frm.Show()
                   OpenFolder(frm)
                   Assert.True(Ui.WaitFor(Function() frm.lvFilesImages.Items.Count = 2))
                   frm.lvFilesImages.Items(Path.Combine(strDir, "foto.png")).Selected = True
                   ' Double-clicking opens exactly one frmImage, and it is not modal, so the test
                   ' goes on driving it.
                   Ui.Raise(frm.lvFilesImages, "MouseDoubleClick")
                   Dim frmImg As frmImage = Application.OpenForms.OfType(Of frmImage).Single
                   Assert.False(frmImg.Modal)
                   ' Rotating the 200x100 image gives 100x200, which is checked on the saved file.
                   Ui.Raise(frmImg.buRotateRight, "Click")
                   ' The save dialog gets the file's name and its Save button, as a user gives them.
                   Using dlgs As Ui.DialogLog = Ui.AnswerDialogs(Function(f)
                                                                     ' The first drop-down combo is taken as the
                                                                     ' file-name box; it gets the path, and then the
                                                                     ' dialog's accept button is pressed. Returning None
                                                                     ' leaves the dialog to close through that click, and
                                                                     ' the empty log shows that no message came up.
                                                                     Dim cbName As ComboBox = FormsTests.AllControls(f).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                                                     If cbName IsNot Nothing Then cbName.Text = strSaved : CType(f.AcceptButton, Button).PerformClick()
                                                                     Return DialogResult.None
                                                                 End Function)
                       Ui.Raise(frmImg.buSave, "Click")
                       Assert.Empty(dlgs)
                   End Using
                   Using bmp As New Bitmap(strSaved)
                       Assert.Equal(New Size(100, 200), bmp.Size)
                   End Using
                   ' The images list takes time to refresh, so the test waits until the new file's
                   ' row appears.
                   Assert.True(Ui.WaitFor(Function() frm.lvFilesImages.Items.ContainsKey(strSaved)))
                   frmImg.Close()
                   Close(frm)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnImageGoneFromItsFolderRestoresFromMemoryAndOpensBlankAfterAMessage()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("multimedia7")
                   OpenFolder(frm)
                   Assert.True(Ui.WaitFor(Function() frm.lvFilesImages.Items.Count = 2))
                   frm.lvFilesImages.Items(Path.Combine(strDir, "foto.png")).Selected = True
                   Ui.Raise(frm.lvFilesImages, "MouseDoubleClick")
                   Dim frmImg As frmImage = Application.OpenForms.OfType(Of frmImage).Single
                   ' The file is deleted after frmImage opened, yet Restore still gives 200x100:
                   ' the image comes from memory, not from disk.
                   File.Delete(Path.Combine(strDir, "foto.png"))
                   Ui.Raise(frmImg.buRestore, "Click")
                   Assert.Equal(New Size(200, 100), CType(Ui.Field(frmImg, "imShow"), Image).Size)
                   Using log = Ui.AnswerDialogs()
                       ' Double-clicking the missing file shows one message and still opens a
                       ' second frmImage.
                       Ui.Raise(frm.lvFilesImages, "MouseDoubleClick")
                       Assert.Single(log)
                   End Using
                   Assert.Equal(2, Application.OpenForms.OfType(Of frmImage).Count)
                   ' ToList copies the forms first, because closing them changes OpenForms.
                   Application.OpenForms.OfType(Of frmImage).ToList.ForEach(Sub(f) f.Close())
                   Close(frm)
               End Sub)
    End Sub

    <Fact>
    Public Sub ASoundPlaysAndStopsThroughSound()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("multimedia3")
                   OpenFolder(frm)
                   Ui.Raise(frm.pbPolitonos, "Click")
                   Assert.True(Ui.WaitFor(Function() frm.lvFilesSounds.Items.Count = 1))
                   frm.lvFilesSounds.Items(0).Selected = True
                   Assert.True(frm.pbSoundToSend.Visible)
                   Ui.Raise(frm.buPlaySnd, "Click")
                   ' snd is private and of a type the test does not name, so it is reached by
                   ' reflection and late binding; PositionInMS is a non-public instance method.
                   Dim snd As Object = Ui.Field(frm, "snd")
                   Dim fnPosition As Func(Of Integer) = Function() CInt(snd.GetType.GetMethod("PositionInMS", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(snd, Nothing))
                   ' Length is read as text in milliseconds: 2 s gives "2000".
                   Assert.Equal("2000", snd.Length)
                   Assert.True(Ui.WaitFor(Function() fnPosition() > 0))
                   Ui.Raise(frm.buStopSnd, "Click")
                   ' Reading the position, waiting 100 ms and reading it again shows the sound
                   ' stopped partway. It started (at least 1), had not reached 2000, and did not
                   ' move after stop; its timer is also off.
                   Dim iStopped As Integer = fnPosition()
                   Threading.Thread.Sleep(100)
                   Assert.InRange(iStopped, 1, 1999)
                   Assert.Equal(iStopped, fnPosition())
                   Assert.False(CType(Ui.Field(snd, "tim"), Timer).Enabled)
                   Close(frm)
               End Sub)
    End Sub

    <Fact>
    Public Sub NextPreviousAndAClickChooseAnotherSoundAndPlayIt()
        ' Writing two more sounds of 1 s and 3 s before opening gives three rows of different
        ' lengths.
        WriteWave("corto.wav", 1)
        WriteWave("largo.wav", 3)
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("multimedia6")
                   OpenFolder(frm)
                   Ui.Raise(frm.pbPolitonos, "Click")
                   Dim lv As ListView = frm.lvFilesSounds
                   Assert.True(Ui.WaitFor(Function() lv.Items.Count = 3))
                   Dim snd As Object = Ui.Field(frm, "snd")
                   ' The sound playing is the one chosen: its length (ms) is the duration its row shows (s).
                   Dim fnChosenPlays As Action(Of Integer) = Sub(iIndex)
                                                                 Assert.Equal(New Integer() {iIndex}, lv.SelectedIndices.Cast(Of Integer))
                                                                 ' Val reads the leading number of "2''" as 2; times
                                                                 ' 1000 that is "2000", the Length of the sound
                                                                 ' playing.
                                                                 Assert.Equal(CStr(Val(lv.Items(iIndex).SubItems(4).Text) * 1000), snd.Length)
                                                             End Sub
                   lv.Items(0).Selected = True
                   ' The Tags read 0 or 1: on the first row previous is 0 and next is 1, on the
                   ' middle row both are 1, and on the last row next is 0.
                   Assert.Equal({0, 1}, {frm.buPreviousSnd.Tag, frm.buNextSnd.Tag})
                   ' Next selects row 1 and plays it.
                   frm.buNextSnd.PerformClick()
                   fnChosenPlays(1)
                   Assert.Equal({1, 1}, {frm.buPreviousSnd.Tag, frm.buNextSnd.Tag})
                   lv.Items(2).Selected = True
                   Assert.Equal({1, 0}, {frm.buPreviousSnd.Tag, frm.buNextSnd.Tag})
                   ' Play plays the row selected, here row 2.
                   frm.buPlaySnd.PerformClick()
                   fnChosenPlays(2)
                   frm.buPreviousSnd.PerformClick()
                   fnChosenPlays(1)
                   frm.buStopSnd.PerformClick()
                   Close(frm)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnImageGoesResizedAsPngToEachRecipient()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("multimedia4")
                   Dim acc As SmsGateway.Account = Ui.Gateway.Accounts("multimedia4")
                   acc.lBook.Add(New SmsGateway.Contact With {.iId = 1, .strName = "Ana", .strNumber = "611222333"})
                   ' iLastId is set to the highest id in the book.
                   acc.iLastId = 1
                   OpenFolder(frm)
                   Assert.True(Ui.WaitFor(Function() frm.lvFilesImages.Items.Count = 2))
                   frm.lvFilesImages.Items(Path.Combine(strDir, "foto.png")).Selected = True
                   ' The image goes out resized to 100x80 as PNG.
                   frm.rbImageReDimensions.Checked = True
                   frm.txImageWidth.Text = "100"
                   frm.txImageHeight.Text = "80"
                   frm.cbImageFormat.Text = "PNG"
                   frm.buLoadBookMultimedia.PerformClick()
                   frm.lvBookMultimedia.Items(0).Selected = True
                   ' Double-clicking the contact puts it among the recipients, and a typed number
                   ' is appended after ", ".
                   Ui.Raise(frm.lvBookMultimedia, "MouseDoubleClick")
                   frm.rtxDestinatariosMultimedia.Text &= ", 600111222"
                   frm.txTextMultimedia.Text = "Mira"
                   Using dlgs As Ui.DialogLog = Ui.AnswerDialogs()
                       frm.buSendMultimedia.PerformClick()
                       ' Exactly one message follows the send, and it is not the "not sent to"
                       ' text.
                       Assert.DoesNotContain(M.Not_sent_to, dlgs.Single)
                   End Using
                   ' Flattening the recipients of every message gives the book contact's number
                   ' first, then the typed one.
                   Assert.Equal({"611222333", "600111222"}, acc.lMsgs.SelectMany(Function(msg) msg.lstrTo))
                   ' The gateway keeps the file under its original name, foto.png, but its bytes
                   ' decode as a 100x80 PNG.
                   Using im As Image = Image.FromStream(New MemoryStream(acc.dicFiles("foto.png")))
                       Assert.Equal(New Size(100, 80), im.Size)
                       Assert.Equal(Imaging.ImageFormat.Png.Guid, im.RawFormat.Guid)
                   End Using
                   ' The chosen dimensions are stored in the registry under the account.
                   Assert.Equal("100x80", Utils.ReadOptionRegistry("multimedia4", "NewDimensionsImage"))
                   Close(frm)
               End Sub)
    End Sub

    <Fact>
    Public Sub ASendWithoutAFileOrWithIncompleteImageOptionsWarns()
        Ui.Run(Sub()
                   Dim frm As frmMain = Ui.OpenMain("multimedia5")
                   frm.tcMain.SelectedTab = frm.tpMultimedia
                   frm.rtxDestinatariosMultimedia.Text = "600111222"
                   frm.txTextMultimedia.Text = "Mira"
                   frm.rbImageReDimensions.Checked = True
                   frm.txImageHeight.Text = ""
                   Using dlgs As Ui.DialogLog = Ui.AnswerDialogs()
                       ' The first send has no file and warns. OpenFolder runs inside the same
                       ' answer scope, so the second send, with a file but no height, adds the
                       ' second warning in order. Nothing reaches the gateway.
                       frm.buSendMultimedia.PerformClick()
                       OpenFolder(frm)
                       Assert.True(Ui.WaitFor(Function() frm.lvFilesImages.Items.Count = 2))
                       frm.lvFilesImages.Items(0).Selected = True
                       frm.buSendMultimedia.PerformClick()
                       Assert.Equal({M.Select_file_to_send, M.Select_preference_options_image_to_send}, dlgs)
                   End Using
                   Assert.Empty(Ui.Gateway.Accounts("multimedia5").lMsgs)
                   Close(frm)
               End Sub)
    End Sub

End Class
