Imports System.Globalization

''' <summary>The windows open laid out with their resources, and the rules of Utils.</summary>
Public Class FormsTests

    <Theory>
    <InlineData(GetType(frmMain))>
    <InlineData(GetType(frmLogin))>
    <InlineData(GetType(frmAcercaDe))>
    <InlineData(GetType(frmImportData))>
    <InlineData(GetType(frmImportSelection))>
    Public Sub EachWindowShowsItsControlsLaidOut(ByVal tForm As Type)
        Ui.Run(Sub()
                   ' Each window is created new for every case, and only frmMain is left unshown
                   ' here.
                   Dim frm As Form = CType(Activator.CreateInstance(tForm), Form)
                   If tForm IsNot GetType(frmMain) Then frm.Show()
                   For Each ctrl As Control In AllControls(frm)
                       Assert.True(ctrl.Width > 0 AndAlso ctrl.Height > 0, ctrl.Name)
                       ' The cast to Object makes Image a late-bound call, since Label and
                       ' ButtonBase expose no shared member for it. Each label or button must show
                       ' text, a background image or an image.
                       If TypeOf ctrl Is Label OrElse TypeOf ctrl Is ButtonBase Then Assert.True(ctrl.Text <> "" OrElse ctrl.BackgroundImage IsNot Nothing OrElse CType(ctrl, Object).Image IsNot Nothing, ctrl.Name)
                   Next
                   ' Each case disposes its window so windows do not pile up across cases.
                   frm.Dispose()
               End Sub)
    End Sub

    <Theory>
    <InlineData(GetType(MyDateTime))>
    <InlineData(GetType(MyDateTimeLbl))>
    Public Sub DateControlsShowWithTheirResources(ByVal tControl As Type)
        Ui.Run(Sub()
                   Dim frm As New Form
                   Dim ctrl As Control = CType(Activator.CreateInstance(tControl), Control)
                   frm.Controls.Add(ctrl)
                   frm.Show()
                   ' The control is sized from its own resources, and the bare Form adds none.
                   Assert.True(ctrl.Width > 0 AndAlso ctrl.Height > 0)
                   frm.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub TodayInTheCalendarsIsAChangeTheirHandlersCanRefuse()
        Ui.Run(Sub()
                   Dim frm As New Form
                   Dim dtp As New MyDateTime
                   Dim dtpLbl As New MyDateTimeLbl
                   frm.Controls.AddRange({dtp, dtpLbl})
                   frm.Show()
                   ' The calendar window of MyDateTimeLbl is read from its private field. Its
                   ' Today label raises dtpLbl's event.
                   Dim frmCalendar As MyDateTimeFrm = CType(Ui.Field(dtpLbl, "fDateForm"), MyDateTimeFrm)
                   Dim iRaised As Integer = 0
                   Dim bRefuse As Boolean = True
                   ' A handler refuses the change by setting bCancel, which is passed ByRef.
                   AddHandler dtp.DateValueChanged, Sub(sender As Object, ByRef bCancel As Boolean)
                                                        iRaised += 1
                                                        bCancel = bRefuse
                                                    End Sub
                   AddHandler dtpLbl.DateValueChanged, Sub(sender As Object, ByRef bCancel As Boolean)
                                                           iRaised += 1
                                                           bCancel = bRefuse
                                                       End Sub
                   ' Setting DateValue directly raises no event, or the refusing handlers would
                   ' have kept the old dates and the count would exceed 2.
                   dtp.DateValue = Today.AddDays(3)
                   frmCalendar.DateValue = Today.AddDays(3)
                   Ui.Raise(dtp.lblToday, "Click")
                   Ui.Raise(frmCalendar.lblToday, "Click")
                   Assert.Equal(2, iRaised)
                   ' Both refused clicks leave the dates at three days ahead. Comparing only .Date
                   ' ignores any time part.
                   Assert.Equal({Today.AddDays(3), Today.AddDays(3)}, {dtp.DateValue.Date, frmCalendar.DateValue.Date})
                   bRefuse = False
                   Ui.Raise(dtp.lblToday, "Click")
                   Ui.Raise(frmCalendar.lblToday, "Click")
                   Assert.Equal({Today, Today}, {dtp.DateValue.Date, frmCalendar.DateValue.Date})
                   frm.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub ListViewDrawedSizesItsColumnsToTheContent()
        Ui.Run(Sub()
                   Dim frm As New Form
                   Dim lv As New ListViewDrawed With {.View = View.Details, .Dock = DockStyle.Fill}
                   frm.Controls.Add(lv)
                   ' Columns are added by resource key.
                   lv.Columns.AddColumnLanguage("Column_Name")
                   lv.Columns.AddColumnLanguage("Column_Number")
                   lv.Items.Add(New ListViewItem(New String() {"Ana Pérez López de la Fuente", "600111222"}))
                   frm.Show()
                   ' After resizing, the column with the long name must be wider than the number
                   ' column.
                   lv.AutoResizeColumns()
                   Assert.Equal(2, CType(lv, ListView).Columns.Count)
                   Assert.True(CType(lv, ListView).Columns(0).Width > CType(lv, ListView).Columns(1).Width)
                   frm.Dispose()
               End Sub)
    End Sub

    ''' <summary>
    ''' This walks the tree depth-first, each control before its children, and leaves out the root.
    ''' </summary>
    Friend Shared Function AllControls(ByVal ctrlParent As Control) As List(Of Control)
        Dim lCtrls As New List(Of Control)
        For Each ctrl As Control In ctrlParent.Controls
            lCtrls.Add(ctrl)
            lCtrls.AddRange(AllControls(ctrl))
        Next
        Return lCtrls
    End Function

End Class

Public Class UtilsRulesTests

    <Fact>
    Public Sub EncriptaAndDesencriptaGoBothWays()
        Ui.Run(Sub()
                   ' The encrypted text must differ from the input and decrypt back to it.
                   Dim strScrambled As String = Utils.Encripta("usuario1")
                   Assert.NotEqual("usuario1", strScrambled)
                   Assert.Equal("usuario1", Utils.Desencripta(strScrambled))
               End Sub)
    End Sub

    <Fact>
    Public Sub ReplaceTokensFillsEachTokenInOrder()
        ' Each #n# takes the nth argument, counted from 1.
        Assert.Equal("SMS de 1 a 5 de 12", Utils.ReplaceTokens("SMS de #1# a #2# de #3#", 1, 5, 12))
        ' Passing Nothing makes the ParamArray itself Nothing, and the tokens stay as written.
        Assert.Equal("sin #1#", Utils.ReplaceTokens("sin #1#", Nothing))
    End Sub

    <Theory>
    <InlineData("es", "lunes, 15 de diciembre de 2025")>
    <InlineData("gl", "luns, 15 de decembro de 2025")>
    Public Sub TranslateDateSpeaksTheInterfaceLanguage(ByVal strCulture As String, ByVal strExpected As String)
        Ui.Run(Sub()
                   Dim ciOld As CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture
                   ' Only the UI culture is changed, and Finally restores it for later tests on
                   ' this thread.
                   Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo(strCulture)
                   Try
                       Assert.Equal(strExpected, Utils.TranslateDate(New Date(2025, 12, 15)))
                   Finally
                       Threading.Thread.CurrentThread.CurrentUICulture = ciOld
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Column names count in base 26 without a zero. 27 is 26+1, giving "AA", and 702 is 26×26+26,
    ''' giving "ZZ".
    ''' </summary>
    <Theory>
    <InlineData(1, "A")>
    <InlineData(26, "Z")>
    <InlineData(27, "AA")>
    <InlineData(702, "ZZ")>
    Public Sub GetColumnNameFromIndexNamesExcelColumns(ByVal iIndex As Integer, ByVal strName As String)
        Assert.Equal(strName, Utils.GetColumnNameFromIndex(iIndex))
    End Sub

    <Fact>
    Public Sub GetFileLengthToStringPicksTheUnit()
        Ui.Run(Sub()
                   ' 1024 still shows in bytes, so KB starts above it. 1536/1024 gives 1.50, and
                   ' 1024 ^ 2 is a Double in VB.
                   Assert.Equal("1024 bytes", Utils.GetFileLengthToString(1024))
                   Assert.Equal("1,50 KB", Utils.GetFileLengthToString(1536))
                   Assert.Equal("2,00 MB", Utils.GetFileLengthToString(2 * 1024 ^ 2))
               End Sub)
    End Sub

    ''' <summary>
    ''' The result is a 1-based position. In "a,b,c" the second comma is at 4, and "a,b" returns the
    ''' only comma, at 2, when the third is asked for. No match gives 0. From 2 in "a,b,c,d" the
    ''' next commas sit at 4 and 6.
    ''' </summary>
    <Theory>
    <InlineData("a,b,c", 0, 2, 4)>
    <InlineData("a,b", 0, 3, 2)>
    <InlineData("abc", 0, 1, 0)>
    <InlineData("a,b,c,d", 2, 2, 6)>
    Public Sub LocateCharFindsTheNthMatch(ByVal strIn As String, ByVal iSince As Integer, ByVal iWhich As Integer, ByVal iExpected As Integer)
        Assert.Equal(iExpected, Utils.LocateChar(strIn, ",", iSince, iWhich))
    End Sub

End Class
