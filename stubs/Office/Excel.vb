' Excel stand-in: the program reaches Excel late-bound through CreateObject("Excel.Application"), which
' under Mono makes the class whose ProgId fits from an assembly beside the program. It keeps the cells of
' its workbooks, with the members the program calls on the application, workbooks, sheets, ranges, fonts,
' borders, pictures and page setup. Making the application visible writes the active sheet of each open
' workbook to <workbook>.txt in the current directory (one line a row, cells tab-separated), so that what
' was exported can be read; Workbooks.Open opens a text file of rows (cells tab- or ";"-separated), whatever
' its extension, as a workbook of one sheet.

Namespace Excel

    <ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As Workbooks
        Public Property DisplayAlerts As Boolean = True
        ''' <summary>The range or picture selected last.</summary>
        Public Property Selection As Object
        Private bVisible As Boolean

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        Public Property Visible As Boolean
            Get
                Return bVisible
            End Get
            Set(ByVal value As Boolean)
                bVisible = value
                If value Then
                    For Each wb As Workbook In Workbooks
                        wb.ActiveSheet.WriteText(IO.Path.Combine(Environment.CurrentDirectory, wb.Name & ".txt"))
                    Next
                End If
            End Set
        End Property

        Public ReadOnly Property ActiveWorkbook As Workbook
            Get
                Return Workbooks.Item(Workbooks.Count)
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                Return ActiveWorkbook.ActiveSheet
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return ActiveSheet.Cells
            End Get
        End Property

        Public Function Range(ByVal strFrom As String, Optional ByVal strTo As String = Nothing) As Range
            Return ActiveSheet.Range(strFrom, strTo)
        End Function

        Public Function Rows(ByVal iRow As Integer) As Range
            Return ActiveSheet.Rows(iRow)
        End Function

        Public Function Columns(ByVal strColumns As String) As Range
            Return ActiveSheet.Columns(strColumns)
        End Function

        Public Sub Quit()
            Workbooks.lBooks.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Implements IEnumerable
        Friend ReadOnly lBooks As New List(Of Workbook)
        Private ReadOnly app As Application
        Private iBooks As Integer

        Friend Sub New(ByVal appOwner As Application)
            app = appOwner
        End Sub

        Default Public ReadOnly Property Item(ByVal iIndex As Integer) As Workbook
            Get
                Return lBooks(iIndex - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return lBooks.Count
            End Get
        End Property

        Public Function Add() As Workbook
            iBooks += 1
            lBooks.Add(New Workbook(app, "Book" & iBooks))
            lBooks.Last.Sheets.Add("Sheet1")
            Return lBooks.Last
        End Function

        ''' <summary>Opens a text file of rows, cells tab- or ";"-separated, as a workbook of one sheet.</summary>
        Public Function Open(ByVal strFile As String) As Workbook
            Dim strLines() As String = IO.File.ReadAllLines(strFile)
            Dim strSeparator As String = If(strLines.Any(Function(s) s.Contains(vbTab)), vbTab, ";")
            lBooks.Add(New Workbook(app, IO.Path.GetFileName(strFile)))
            Dim ws As Worksheet = lBooks.Last.Sheets.Add(IO.Path.GetFileNameWithoutExtension(strFile))
            For r As Integer = 1 To strLines.Length
                Dim strCells() As String = strLines(r - 1).Split(strSeparator)
                For c As Integer = 1 To strCells.Length
                    ws.dicCells(Tuple.Create(r, c)) = strCells(c - 1)
                Next
            Next
            Return lBooks.Last
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return lBooks.GetEnumerator()
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Application As Application
        Public ReadOnly Property Name As String
        Public ReadOnly Property Sheets As New Sheets

        Friend Sub New(ByVal app As Application, ByVal strName As String)
            Application = app
            Name = strName
            Sheets.wbOwner = Me
        End Sub

        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                ' The first sheet is always returned, while in Excel a sheet added with Sheets.Add
                ' becomes the active one.
                Return Sheets.lSheets.First
            End Get
        End Property

        Public Sub Close(Optional ByVal bSaveChanges As Boolean = False)
            ' bSaveChanges is ignored and nothing is written to disk, while in Excel True saves
            ' the workbook before closing it.
            Application.Workbooks.lBooks.Remove(Me)
        End Sub
    End Class

    Public Class Sheets
        Implements IEnumerable
        Friend ReadOnly lSheets As New List(Of Worksheet)
        Friend wbOwner As Workbook

        ''' <summary>A sheet by its position (from 1) or its name.</summary>
        Default Public ReadOnly Property Item(ByVal oIndex As Object) As Worksheet
            Get
                If TypeOf oIndex Is String Then Return lSheets.First(Function(ws) ws.Name = CStr(oIndex))
                Return lSheets(CInt(oIndex) - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return lSheets.Count
            End Get
        End Property

        ''' <summary>
        ''' Here the first argument is the new sheet's name and the sheet is appended last. In Excel
        ''' the first argument is Before, and a sheet added without it goes in front of the active
        ''' sheet.
        ''' </summary>
        Public Function Add(Optional ByVal strName As String = Nothing) As Worksheet
            lSheets.Add(New Worksheet(wbOwner, If(strName, "Sheet" & (lSheets.Count + 1))))
            Return lSheets.Last
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return lSheets.GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Friend Const k_iMaxRows As Integer = 1048576
        Friend Const k_iMaxColumns As Integer = 16384
        Public ReadOnly Property Parent As Workbook
        Public Property Name As String
        Public ReadOnly Property Pictures As New Pictures
        Public ReadOnly Property PageSetup As New PageSetup
        ''' <summary>The cells' values by (row, column).</summary>
        Friend ReadOnly dicCells As New Dictionary(Of Tuple(Of Integer, Integer), Object)
        Friend ReadOnly dicRowHeights As New Dictionary(Of Integer, Double)
        Friend ReadOnly dicColumnWidths As New Dictionary(Of Integer, Double)
        Friend rgActiveCell As Range

        Friend Sub New(ByVal wb As Workbook, ByVal strName As String)
            Parent = wb
            Name = strName
            Pictures.wsOwner = Me
            rgActiveCell = New Range(Me, 1, 1, 1, 1)
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, k_iMaxRows, k_iMaxColumns)
            End Get
        End Property

        Public ReadOnly Property UsedRange As Range
            Get
                Return New Range(Me, 1, 1, LastCell.Item1, LastCell.Item2)
            End Get
        End Property

        ''' <summary>Ranges are named as in Excel: "B2", "A1:C3", "D:E" (whole columns) or "2:3" (whole rows).</summary>
        Public Function Range(ByVal strFrom As String, Optional ByVal strTo As String = Nothing) As Range
            Dim strParts() As String = (strFrom & If(strTo Is Nothing, "", ":" & strTo)).Replace("$", "").ToUpper.Split(":"c)
            Dim iCorners(3) As Integer
            For i As Integer = 0 To 1
                Dim strPart As String = strParts(Math.Min(i, strParts.Length - 1))
                Dim strLetters As String = New String(strPart.TakeWhile(AddressOf Char.IsLetter).ToArray)
                Dim iColumn As Integer = strLetters.Aggregate(0, Function(iSum, ch) iSum * 26 + Asc(ch) - 64)
                Dim iRow As Integer = Val(strPart.Substring(strLetters.Length))
                iCorners(i * 2) = If(iRow > 0, iRow, If(i = 0, 1, k_iMaxRows))
                iCorners(i * 2 + 1) = If(iColumn > 0, iColumn, If(i = 0, 1, k_iMaxColumns))
            Next
            Return New Range(Me, iCorners(0), iCorners(1), iCorners(2), iCorners(3))
        End Function

        Public Function Rows(ByVal iRow As Integer) As Range
            Return New Range(Me, iRow, 1, iRow, k_iMaxColumns)
        End Function

        Public Function Columns(ByVal strColumns As String) As Range
            Return Range(strColumns)
        End Function

        ''' <summary>The last row and the last column that hold a value (1, 1 on an empty sheet).</summary>
        Friend Function LastCell() As Tuple(Of Integer, Integer)
            Dim lKeys = dicCells.Where(Function(kv) Not String.IsNullOrEmpty(CStr(kv.Value))).Select(Function(kv) kv.Key).ToList
            Return Tuple.Create(lKeys.Select(Function(k) k.Item1).DefaultIfEmpty(1).Max, lKeys.Select(Function(k) k.Item2).DefaultIfEmpty(1).Max)
        End Function

        Friend Sub WriteText(ByVal strFile As String)
            Dim tLast = LastCell()
            IO.File.WriteAllLines(strFile, Enumerable.Range(1, tLast.Item1).Select(
                                  Function(r) String.Join(vbTab, Enumerable.Range(1, tLast.Item2).Select(Function(c) New Range(Me, r, c, r, c).Text))))
        End Sub
    End Class

    Public Class Range
        Private ReadOnly ws As Worksheet
        Private ReadOnly iRow1, iColumn1, iRow2, iColumn2 As Integer
        Private ReadOnly dicBorders As New Dictionary(Of Integer, Border)
        ''' <summary>
        ''' Font, Interior, NumberFormat, HorizontalAlignment, WrapText and Borders live on this
        ''' Range object only, so another Range for the same cells starts again from the defaults.
        ''' In Excel these settings are kept by the cells themselves.
        ''' </summary>
        Public ReadOnly Property Font As New Font
        Public ReadOnly Property Interior As New Interior
        Public Property NumberFormat As String = "General"
        Public Property HorizontalAlignment As Integer = 1
        Public Property WrapText As Boolean

        Friend Sub New(ByVal wsOwner As Worksheet, ByVal iR1 As Integer, ByVal iC1 As Integer, ByVal iR2 As Integer, ByVal iC2 As Integer)
            ws = wsOwner
            iRow1 = iR1 : iColumn1 = iC1 : iRow2 = iR2 : iColumn2 = iC2
        End Sub

        Public ReadOnly Property Row As Integer
            Get
                Return iRow1
            End Get
        End Property

        Public ReadOnly Property Column As Integer
            Get
                Return iColumn1
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return Me
            End Get
        End Property

        ''' <summary>The cell at row and column counted from this range's first cell (from 1).</summary>
        Default Public ReadOnly Property Item(ByVal iRow As Integer, ByVal iColumn As Integer) As Range
            Get
                Return New Range(ws, iRow1 + iRow - 1, iColumn1 + iColumn - 1, iRow1 + iRow - 1, iColumn1 + iColumn - 1)
            End Get
        End Property

        ''' <summary>The first cell's value; setting it fills every cell of the range.</summary>
        Public Property Value As Object
            Get
                ' A range of several cells still gives only its first cell's value, while Excel
                ' returns a two-dimensional array for such a range.
                Dim oValue As Object = Nothing
                ws.dicCells.TryGetValue(Tuple.Create(iRow1, iColumn1), oValue)
                Return oValue
            End Get
            Set(ByVal value As Object)
                For r As Integer = iRow1 To iRow2
                    For c As Integer = iColumn1 To iColumn2
                        ws.dicCells(Tuple.Create(r, c)) = value
                    Next
                Next
            End Set
        End Property

        Public ReadOnly Property Text As String
            Get
                ' NumberFormat is ignored and the value is just converted with CStr, unlike Excel,
                ' where Text shows the value as formatted.
                Return If(Value Is Nothing, "", CStr(Value))
            End Get
        End Property

        ''' <summary>Merging keeps the first cell's value only.</summary>
        Public Property MergeCells As Boolean
            Get
                ' This always reads False and setting False does nothing, while Excel reports
                ' merged ranges and unmerges them on False.
                Return False
            End Get
            Set(ByVal value As Boolean)
                If Not value Then Return
                Dim oFirst As Object = Me.Value
                Me.Value = Nothing
                Item(1, 1).Value = oFirst
            End Set
        End Property

        Public ReadOnly Property Borders(ByVal iIndex As Integer) As Border
            Get
                If Not dicBorders.ContainsKey(iIndex) Then dicBorders(iIndex) = New Border
                Return dicBorders(iIndex)
            End Get
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(ws, 1, iColumn1, Worksheet.k_iMaxRows, iColumn2)
            End Get
        End Property

        Public Property RowHeight As Double
            Get
                Return If(ws.dicRowHeights.ContainsKey(iRow1), ws.dicRowHeights(iRow1), 12.75)
            End Get
            Set(ByVal value As Double)
                For r As Integer = iRow1 To iRow2
                    ws.dicRowHeights(r) = value
                Next
            End Set
        End Property

        Public Property ColumnWidth As Double
            Get
                Return If(ws.dicColumnWidths.ContainsKey(iColumn1), ws.dicColumnWidths(iColumn1), 8.43)
            End Get
            Set(ByVal value As Double)
                For c As Integer = iColumn1 To iColumn2
                    ws.dicColumnWidths(c) = value
                Next
            End Set
        End Property

        ''' <summary>Each column of the range takes the width of its longest text.</summary>
        Public Sub AutoFit()
            For Each grp In ws.dicCells.Where(Function(kv) kv.Key.Item2 >= iColumn1 AndAlso kv.Key.Item2 <= iColumn2 AndAlso kv.Value IsNot Nothing).GroupBy(Function(kv) kv.Key.Item2)
                ws.dicColumnWidths(grp.Key) = grp.Max(Function(kv) CStr(kv.Value).Length) + 1
            Next
        End Sub

        Public Sub [Select]()
            ws.Parent.Application.Selection = Me
            ws.rgActiveCell = Item(1, 1)
        End Sub

        ''' <summary>Type 11 (xlCellTypeLastCell): the last cell in use of the sheet.</summary>
        Public Function SpecialCells(ByVal iType As Integer) As Range
            ' Every type except 11 throws here, while Excel also supports other types such as
            ' blanks or constants.
            If iType <> 11 Then Throw New COMException("No cells were found.")
            Dim tLast = ws.LastCell()
            Return New Range(ws, tLast.Item1, tLast.Item2, tLast.Item1, tLast.Item2)
        End Function
    End Class

    Public Class Font
        Public Property Name As String = "Calibri"
        Public Property Size As Double = 11
        Public Property Bold As Boolean
        Public Property ColorIndex As Integer = -4105
    End Class

    Public Class Interior
        Public Property ColorIndex As Integer = -4142
    End Class

    Public Class Border
        Public Property Weight As Integer = 2
    End Class

    Public Class PageSetup
        Public Property PrintTitleRows As String
        Public Property LeftHeader As String
        Public Property RightHeader As String
        Public Property LeftMargin As Double
        Public Property RightMargin As Double
        Public Property TopMargin As Double
        Public Property BottomMargin As Double
        Public Property HeaderMargin As Double
        Public Property Orientation As Integer = 1
        Public Property Zoom As Object = 100
        Public Property FitToPagesWide As Object = 1
        Public Property FitToPagesTall As Object = 1
    End Class

    Public Class Pictures
        Friend wsOwner As Worksheet
        Friend ReadOnly lPictures As New List(Of Picture)

        ''' <summary>Places the picture of the file at the active cell.</summary>
        Public Function Insert(ByVal strFile As String) As Picture
            Using img As Drawing.Image = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strFile)))
                lPictures.Add(New Picture With {.strFile = strFile, .TopLeftCell = wsOwner.rgActiveCell, .app = wsOwner.Parent.Application,
                                                .ShapeRange = New ShapeRange With {.Width = img.Width, .Height = img.Height}})
            End Using
            Return lPictures.Last
        End Function
    End Class

    Public Class Picture
        Friend strFile As String
        Friend app As Application
        Public Property TopLeftCell As Range
        Public Property ShapeRange As ShapeRange

        Public Sub [Select]()
            app.Selection = Me
        End Sub
    End Class

    Public Class ShapeRange
        Public Property Width As Double
        Public Property Height As Double

        Public Sub ScaleWidth(ByVal dFactor As Double, ByVal iRelativeToOriginalSize As Integer, ByVal iScale As Integer)
            ' The two flag arguments are ignored and the current width is always multiplied, while
            ' in Excel a true RelativeToOriginalSize scales from the picture's original size.
            Width *= dFactor
        End Sub

        Public Sub ScaleHeight(ByVal dFactor As Double, ByVal iRelativeToOriginalSize As Integer, ByVal iScale As Integer)
            Height *= dFactor
        End Sub
    End Class

End Namespace
