Imports SmsGateway

''' <summary>The distribution lists panel against the gateway stand-in.</summary>
Public Class ListsTests

    ''' <summary>Opens frmMain on the lists panel for a new account whose book holds Ana (1), Berta (2) and Carlos (3).</summary>
    Private Function OpenLists(ByVal strUser As String) As frmMain
        Dim frm As frmMain = Ui.OpenMain(strUser)
        Ui.Gateway.Accounts(strUser).lBook.AddRange({New Contact With {.iId = 1, .strName = "Ana", .strNumber = "600000001"},
                                                     New Contact With {.iId = 2, .strName = "Berta", .strNumber = "600000002"},
                                                     New Contact With {.iId = 3, .strName = "Carlos", .strNumber = "600000003"}})
        ' Selecting the contacts tab and then checking the distribution-lists option brings up the
        ' lists panel that the tests drive.
        frm.tcMain.SelectedTab = frm.tpContactos
        frm.rbListasDistribucion_NC.Checked = True
        Return frm
    End Function

    <Fact>
    Public Sub CreateFillRenameTakeOutAndDelete()
        ' The whole scenario runs inside Ui.Run, and each step checks both the gateway account and
        ' the form's controls.
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenLists("lists1")
                   ' lLists is kept from here on and read again after each click, so each
                   ' assertion shows what the buttons have sent to the gateway.
                   Dim lLists As List(Of DistList) = Ui.Gateway.Accounts("lists1").lLists
                   frm.txNameList.Text = "Amigos"
                   Ui.Raise(frm.buAddList, "Click")
                   Assert.Equal("Amigos", lLists.Single.strName)
                   Assert.Empty(lLists.Single.liIds)
                   ' A new list holds no ids, so every contact in the book appears among those not
                   ' contained.
                   Assert.Equal(3, frm.lvBookNoContenidos.Items.Count)

                   ' Double-clicking item 0 moves contact 1 across. The not-contained items are
                   ' then contacts 2 and 3, so item 1, moved next by buAddAddr, is contact 3. That
                   ' is why the saved list is {1, 3}.
                   frm.lvBookNoContenidos.Items(0).Selected = True
                   Ui.Raise(frm.lvBookNoContenidos, "MouseDoubleClick")
                   frm.lvBookNoContenidos.Items(1).Selected = True
                   Ui.Raise(frm.buAddAddr, "Click")
                   Ui.Raise(frm.buSaveList, "Click")
                   ' The ids are checked only after buSaveList.
                   Assert.Equal({1, 3}, lLists.Single.liIds)

                   ' Saving under a new name renames the one list rather than adding a second:
                   ' Single still holds. The list's row shows "2" in its second column, matching
                   ' the two ids it keeps.
                   frm.txNameList.Text = "Familia"
                   Ui.Raise(frm.buSaveList, "Click")
                   Assert.Equal("Familia", lLists.Single.strName)
                   Assert.Equal("2", frm.lvList.SelectedItems(0).SubItems(1).Text)

                   ' Contained item 0 is contact 1, since the ids stay as {1, 3}. Taking it out
                   ' and saving leaves {3}.
                   frm.lvBookContenidos.Items(0).Selected = True
                   Ui.Raise(frm.lvBookContenidos, "MouseDoubleClick")
                   Ui.Raise(frm.buSaveList, "Click")
                   Assert.Equal({3}, lLists.Single.liIds)

                   ' Add all and remove all move every contact between the two views: first 3
                   ' contained, then 3 not contained. No save follows.
                   Ui.Raise(frm.buAddAllAddr, "Click")
                   Assert.Equal(3, frm.lvBookContenidos.Items.Count)
                   Ui.Raise(frm.buDelAllAddr, "Click")
                   Assert.Equal(3, frm.lvBookNoContenidos.Items.Count)

                   ' The confirmation is answered Yes, and the log holds the single message shown.
                   Using log = Ui.AnswerDialogs(Function(f) DialogResult.Yes)
                       Ui.Raise(frm.buDelList, "Click")
                       Assert.Equal(Global.ZenviTro.My.Resources.Messages.Confirm_delete_lists, log.Single)
                   End Using
                   ' After the delete, the gateway holds no lists and the panel is emptied: no
                   ' list rows, an empty name and no book rows.
                   Assert.Empty(lLists)
                   Assert.Equal(0, frm.lvList.Items.Count)
                   Assert.Equal("", frm.txNameList.Text)
                   Assert.Equal(0, frm.lvBookNoContenidos.Items.Count)
                   frm.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub EmptyNameWarnsAndCreatesNothing()
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenLists("lists2")
                   Using log = Ui.AnswerDialogs()
                       ' A name made of a single space counts as missing. One warning shows, and
                       ' no list reaches the gateway.
                       frm.txNameList.Text = " "
                       Ui.Raise(frm.buAddList, "Click")
                       Assert.Equal(Global.ZenviTro.My.Resources.Messages.Lack_name_list, log.Single)
                   End Using
                   Assert.Empty(Ui.Gateway.Accounts("lists2").lLists)
                   frm.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub PagesThroughTheLists()
        Ui.Run(Sub()
                   Dim frm As frmMain = OpenLists("lists3")
                   ' Sixty lists, L01 to L60, go straight into the gateway account. The "00"
                   ' format gives two-digit names, so the expected first and last names can be
                   ' built the same way.
                   Ui.Gateway.Accounts("lists3").lLists.AddRange(Enumerable.Range(1, 60).Select(Function(i) New DistList With {.strName = "L" & i.ToString("00")}))
                   Ui.Raise(frm.buLoadList, "Click")
                   Dim n As Integer = frm.lvList.Items.Count
                   ' The page size is not fixed by the test. It only has to lie between 2 and 59,
                   ' so that paging is needed and a next page exists.
                   Assert.InRange(n, 2, 59)
                   Assert.Equal("Listas 1 a " & n & " de 60", frm.lblList.Text)
                   ' The next page starts at list n + 1. For example, with n = 25 its first row is
                   ' L26.
                   Ui.Raise(frm.buNextList, "Click")
                   Assert.Equal("L" & (n + 1).ToString("00"), frm.lvList.Items(0).Text)
                   ' The last page ends at L60, and its label counts back from the rows it holds.
                   ' With 10 rows it reads "Listas 51 a 60 de 60".
                   Ui.Raise(frm.buLastList, "Click")
                   Assert.Equal("L60", frm.lvList.Items(frm.lvList.Items.Count - 1).Text)
                   Assert.Equal("Listas " & (60 - frm.lvList.Items.Count + 1) & " a 60 de 60", frm.lblList.Text)
                   Ui.Raise(frm.buFirstList, "Click")
                   Assert.Equal("L01", frm.lvList.Items(0).Text)
                   frm.Dispose()
               End Sub)
    End Sub

End Class
