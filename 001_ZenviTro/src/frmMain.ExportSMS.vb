' Exports a list of SMS messages either into a new Excel workbook driven by late-bound automation
' or into a delimited text file, chosen by the file extension passed in. The Excel path asks the
' user for a tabular or card-style layout, writes the rows, formats the sheet and page, and leaves
' the workbook open in Excel without saving it. The text path builds the whole file in one string
' and writes it to the given name. Both paths advance the shared progress display once per unit of
' work and report the outcome through message boxes invoked on the form's thread. The form-level
' progress, execution and Excel handles are cleared in every case by the Finally block.
Imports TorsaNix

Partial Public Class frmMain
    Inherits Form

#Region "Exportar SMSs"
    ''' <summary>
    ''' params must be an indexable array of file extension, SMS list and target file name, in that
    ''' order; it is read late-bound, so a wrong shape or type only fails at run time and lands in
    ''' the outer Catch.
    ''' </summary>
    Private Sub ExportSMSTo(ByVal params As Object)
        Dim sFileExtension As String = Nothing
        Dim lstSMSSend As List(Of TorsaNix.SMS) = Nothing
        Dim sFileName As String = Nothing
        ' Ends each data row of the text export; the header row uses vbCrLf directly, which is the
        ' same value.
        Const sNewLine As String = vbCrLf

        Try
            ' Any extension other than "xls" takes the delimited-text branch, and the file name is
            ' only used by that branch.
            sFileExtension = params(0)
            lstSMSSend = params(1)
            sFileName = params(2)

            Dim sTextExcel As String = Nothing
            ' This branch always ends at its own Return, so the file write after the If runs for
            ' text exports only; sTextExcel stays Nothing here.
            If sFileExtension = "xls" Then 'Excel
                Dim frmD As New frmDialog("Exportar SMS's", "&Aceptar", "&Cancelar", False)
                frmD.AddLabel("Seleccione diseño:")
                frmD.AddRadioButton(My.Resources.Style_Tabular, True, True, True)
                frmD.AddRadioButton(My.Resources.Style_Content, False, False, False)

                frmD.ShowInTaskbar = True
                frmD.Icon = Me.Icon
                ' Cancelling throws into the outer Catch, which only writes to the console. The
                ' user sees no message, and Finally still stops the progress display.
                ' Windows open on this form's thread, not this one: under Mono, text measured on
                ' two threads at once corrupts the drawing library.
                If Me.Invoke(New Func(Of DialogResult)(AddressOf frmD.ShowDialog)) = Windows.Forms.DialogResult.Cancel Then Throw New Exception(My.Resources.Messages.Operation_cancelled)

                ' True means the first radio button, the tabular layout, which is preselected.
                Dim bTabular As Boolean = frmD.GetCheckedRadioButton

                ' The maximum matches the increments made below: three before the loop, plus three
                ' per SMS in tabular layout or six in card layout, so 10 messages give 33 or 63
                ' steps.
                prProgress.Start(New Object() {My.Resources.Messages.Exportando_SMS_a_ & "Excel...", (lstSMSSend.Count * IIf(bTabular, 3, 6)) + 3})

                xlExportApp = Utils.Excel()
                ' When no Excel instance is obtained, the method returns without any message;
                ' Finally still stops the progress display.
                If xlExportApp Is Nothing Then Return
                Dim xlBook As Object = xlExportApp.Workbooks.Add
                Dim xlSheet As Object = xlBook.Sheets(1)
                Dim intRow As Integer = 0

                AddAtFrmProgressValue(1, -1, -1)

                ' Pictures.Insert needs a file path, so the icons are written to the current
                ' directory if absent. They are deleted after the export, but stay behind if an
                ' exception escapes before that.
                ' GDI+ saves them: under Mono it takes no "\" between folders, which the other
                ' file calls take (MONO_IOMAP).
                If Not IO.File.Exists(Environment.CurrentDirectory & "\Ok.png") Then _
                    My.Resources.OK.Save(IO.Path.Combine(Environment.CurrentDirectory, "Ok.png"))
                ' Each icon is written only if missing, so a leftover file from an earlier run is
                ' reused as is.
                If Not IO.File.Exists(Environment.CurrentDirectory & "\Cancel.png") Then _
                    My.Resources.Cancel.Save(IO.Path.Combine(Environment.CurrentDirectory, "Cancel.png"))
                If Not IO.File.Exists(Environment.CurrentDirectory & "\Programmed.png") Then _
                    My.Resources.Programmed.Save(IO.Path.Combine(Environment.CurrentDirectory, "Programmed.png"))

                AddAtFrmProgressValue(1, -1, -1)

                With xlExportApp
                    .Visible = False
                    .DisplayAlerts = False
                    ' Selecting every cell applies Tahoma 9 to the whole sheet; the sizes set on
                    ' later ranges override it.
                    .Cells.Select()
                    With .selection.Font
                        .Name = "Tahoma"
                        .Size = 9
                    End With

                    ' Tabular layout puts titles in row 1 and data from row 2; column A is left
                    ' for the status icon.
                    intRow = 1
                    'Create Titles
                    If bTabular = True Then
                        .Range("B1").Value = My.Resources.Forms.Column_Date
                        .Range("C1").Value = My.Resources.Forms.Column_Time
                        .Range("D1").Value = My.Resources.Forms.Column_From
                        .Range("E1").Value = My.Resources.Forms.Column_Recipients
                        .Range("F1").Value = My.Resources.Forms.Column_Text
                        .Range("G1").Value = My.Resources.Forms.Column_State
                        intRow += 1
                    End If

                    AddAtFrmProgressValue(1, -1, -1)

                    'Create SMS's
                    For Each sms As SMS In lstSMSSend
                        If bTabular = True Then
                            .Range("A" & intRow).Select()
                            ' Scheduled messages (DateTimeProgrammed set) get the programmed icon
                            ' whatever their Status; otherwise a Status equal to Nothing means
                            ' sent and anything else means error.
                            .ActiveSheet.Pictures.Insert(IIf(sms.DateTimeProgrammed <> Date.MinValue, Environment.CurrentDirectory & "\Programmed.png", _
                                                             IIf(sms.Status = Nothing, Environment.CurrentDirectory & "\Ok.png", Environment.CurrentDirectory & "\Cancel.png"))).Select()

                            ' The inserted picture is still the selection, so the scaling enlarges
                            ' it by 1.7 in both directions.
                            With .Selection
                                .ShapeRange.ScaleWidth(1.7, 0, 0)
                                .ShapeRange.ScaleHeight(1.7, 0, 0)
                            End With
                            AddAtFrmProgressValue(1, -1, -1)

                            ' Under a Galician UI the date is written as text from
                            ' Utils.TranslateDate; otherwise it stays a real date shown with
                            ' Excel's system long-date format code.
                            If My.Application.UICulture.TwoLetterISOLanguageName = "gl" Then
                                .Range("B" & intRow).Value = Utils.TranslateDate(sms.DateSend, False, False)
                            Else
                                .Range("B" & intRow).Value = sms.DateSend
                                .Range("B" & intRow).NumberFormat = "[$-F800]dddd, mmmm dd, yyyy"
                            End If
                            .Range("C" & intRow).Value = sms.TimeSend.ToString
                            .Range("C" & intRow).NumberFormat = "[$-F400]h:mm:ss AM/PM"
                            .Range("D" & intRow).Value = sms.From
                            .Range("E" & intRow).Value = sms.Destinatario.ToString
                            ' Carriage returns and line feeds are stripped so each message stays
                            ' on one sheet row.
                            .Range("F" & intRow).Value = sms.Text.Replace(vbCr, Nothing).Replace(vbLf, Nothing)
                            AddAtFrmProgressValue(1, -1, -1)

                            With .Range("G" & intRow)
                                ' For scheduled messages the raw Status is shown; otherwise it
                                ' reads as sent, or as error with the Status in parentheses.
                                .Value = IIf(sms.DateTimeProgrammed <> Date.MinValue, sms.Status, IIf(sms.Status = Nothing, My.Resources.Messages.Sent, My.Resources.Messages.Err & " (" & sms.Status & ")"))
                                .Font.ColorIndex = IIf(sms.DateTimeProgrammed <> Date.MinValue, 41, IIf(sms.Status = Nothing, 50, 3))
                            End With
                            AddAtFrmProgressValue(1, -1, -1)
                            intRow += 1
                        Else
                            ' In card layout each SMS uses five rows: four boxed rows of content
                            ' in A:C and one thin spacer, so the start rows run 1, 6, 11 and so
                            ' on.
                            With .range("A" & intRow, "C" & intRow + 3) 'Table
                                .borders(7).Weight = 2 'xlEdgeLeft
                                .borders(8).Weight = 2 'xlEdgeTop
                                .borders(9).Weight = 2 'xlEdgeBottom
                                .borders(10).Weight = 2 'xlEdgeRight
                                ' Because each card takes five rows, intRow alternates odd and
                                ' even (1, 6, 11), which alternates the shading and font colour
                                ' between cards.
                                .Interior.ColorIndex = IIf(intRow Mod 2 <> 0, 15, 2)
                                .Font.ColorIndex = IIf(intRow Mod 2 <> 0, -4105, 56)
                            End With
                            AddAtFrmProgressValue(1, -1, -1)

                            .Range("A" & intRow).Value = Utils.TranslateDate(sms.DateSend, False, False)
                            .Range("B" & intRow).Value = sms.TimeSend.ToString
                            With .Range("C" & intRow)      'First row
                                .Value = sms.From
                                .NumberFormat = "0" 'Keep number 00 (ex: "00001" > 1, "+34357" > 357)
                                .HorizontalAlignment = -4131
                                .Font.ColorIndex = 48
                            End With
                            AddAtFrmProgressValue(1, -1, -1)

                            ' The recipients and the text each span A:C in merged cells so they
                            ' are not clipped by the narrow date and time columns.
                            With .Range("A" & intRow + 1, "C" & intRow + 1) 'Second row
                                .Value = sms.Destinatario.ToString
                                .NumberFormat = "0" 'Keep number 00 (ex: "00001" > 1, "+34357" > 357)
                                .HorizontalAlignment = -4131
                                .MergeCells = True
                                .Font.Bold = True
                                .Font.Size = 8
                            End With
                            AddAtFrmProgressValue(1, -1, -1)

                            With .Range("A" & intRow + 2, "C" & intRow + 2) 'Third row
                                .Value = sms.Text
                                .WrapText = True
                                .MergeCells = True
                                ' A text longer than 140 characters doubles the row height;
                                ' shorter texts keep the default height.
                                .RowHeight += IIf(sms.Text.Length > 140, .RowHeight, 0) 'Add height if text is too long
                                .Font.Size = 10
                            End With
                            AddAtFrmProgressValue(1, -1, -1)

                            'Status
                            .Range("A" & intRow + 3).Select()
                            ' Unlike the tabular layout, cards only choose between the ok and
                            ' error icons; scheduled messages are not told apart.
                            .ActiveSheet.Pictures.Insert(IIf(sms.Status = Nothing, Environment.CurrentDirectory & "\Ok.png", Environment.CurrentDirectory & "\Cancel.png")).Select()
                            With .Selection
                                .ShapeRange.ScaleWidth(1.7, 0, 0)
                                .ShapeRange.ScaleHeight(1.7, 0, 0)
                            End With
                            AddAtFrmProgressValue(1, -1, -1)

                            With .Range("A" & intRow + 3, "C" & intRow + 3)
                                ' The six leading spaces leave room for the icon placed over the
                                ' start of this row.
                                .Value = Space(6) & IIf(sms.Status = Nothing, My.Resources.Messages.Sent, My.Resources.Messages.Err & " (" & sms.Status & ")")
                                .WrapText = True
                                .MergeCells = True
                                .Font.Bold = True
                                .Font.Size = 8
                                .Font.ColorIndex = IIf(sms.Status = Nothing, 50, 3)
                            End With
                            AddAtFrmProgressValue(1, -1, -1)

                            .Rows(intRow + 4).RowHeight = 3.25 'Space
                            ' Skips the four content rows and the spacer, so the next card starts
                            ' five rows down.
                            intRow += 5
                        End If
                    Next

                    'Export to horizontal page and set margins to centimeters
                    With .ActiveSheet.PageSetup
                        ' In tabular layout the title row repeats at the top of each printed page;
                        ' cards have no title row.
                        .PrintTitleRows = IIf(bTabular, "$1:$1", Nothing)
                        .LeftHeader = "Histórico de SMS (" + Utils.TranslateDate(Now, False, False) + " " + Now.ToShortTimeString + ")"
                        ' "&P" is Excel's header code for the page number.
                        .RightHeader = "&P"
                        .LeftMargin = 42.5        '1.5cm
                        .RightMargin = 42.5       '1.5cm
                        .TopMargin = 42.5         '1.5cm
                        .BottomMargin = 42.5      '1.5cm
                        .HeaderMargin = 14.25     '0.5cm
                        .Orientation = 2 'xlLandscape
                        ' Zoom must be False for FitToPagesWide to apply; FitToPagesTall False
                        ' leaves the page count in height unbounded.
                        .Zoom = False
                        .FitToPagesWide = 1 'Just one page
                        .FitToPagesTall = False
                    End With

                    If Not bTabular Then
                        .visible = True
                        .Cells.EntireColumn.AutoFit
                        With .Columns("B:B")
                            .ColumnWidth += 2
                            .HorizontalAlignment = -4108
                        End With
                        ' Column C, which holds the sender and the merged recipient and text rows,
                        ' is widened after the autofit so long texts wrap inside it.
                        .Columns("C:C").ColumnWidth = 100
                    Else
                        ' These formats are applied to whole columns after the loop, so they also
                        ' reach the title row; the header block below runs afterwards and sets its
                        ' font back.
                        .Columns("D:E").select() 'From and Recipients
                        With .selection
                            .NumberFormat = "0"               'Keep number 00 (ex: "00001" > 1, "+34357" > 357)
                            .HorizontalAlignment = -4131
                            .Font.ColorIndex = 48
                        End With
                        .Columns("E:E").select() 'Recipients
                        With .selection.Font
                            .Bold = True
                            .Size = 8
                        End With
                        .Columns("F:F").select() 'Text
                        With .selection
                            .NumberFormat = "0"               'Keep number 00 (ex: "00001" > 1, "+34357" > 357)
                            .Font.Size = 10
                        End With
                        .Columns("G:G").select() 'State
                        .selection.Font.Size = 8

                        'Borders
                        With .range("A" & 2, "G" & intRow - 1)
                            .borders(7).Weight = 2 'xlEdgeLeft
                            .borders(8).Weight = 2 'xlEdgeTop
                            .borders(9).Weight = 2 'xlEdgeBottom
                            .borders(10).Weight = 2 'xlEdgeRight
                            .borders(11).Weight = 2 'xlInsideVertical
                            .borders(12).Weight = 2 'xlInsideHorizontal
                        End With

                        With .range("A" & 1, "G" & 1) 'Header
                            .font.bold = True
                            .font.size = 10
                            .font.ColorIndex = -4105
                            .borders(7).Weight = -4138
                            .borders(8).Weight = -4138
                            .borders(9).Weight = -4138
                            .borders(10).Weight = -4138
                            .borders(11).Weight = -4138
                            .borders(12).Weight = -4138
                        End With

                        .Cells.EntireColumn.AutoFit
                        ' Column A only holds the icons, so it is narrowed after the autofit.
                        .Columns("A:A").ColumnWidth = 2
                    End If

                    .Range("A1").Select()
                    ' If showing Excel or the message fails, the workbook is closed without saving
                    ' and an error is shown instead.
                    Try
                        xlExportApp.visible = True

                        If prProgress IsNot Nothing Then prProgress.Abort()
                        Me.Invoke(New Action(Of String)(AddressOf Utils.ShowInformation), My.Resources.Messages.Export_data_OK)
                    Catch ex As Exception
                        xlBook.Close(False)
                        Me.Invoke(New Action(Of String)(AddressOf Utils.ShowCritical), My.Resources.Messages.Operation_not_executed_with_errors & vbCrLf & ex.Message)
                    End Try
                End With
                ' File.Delete does not throw when a file is absent, so these run even if an icon
                ' was never written.
                IO.File.Delete(Environment.CurrentDirectory & "\Ok.png")
                IO.File.Delete(Environment.CurrentDirectory & "\Cancel.png")
                IO.File.Delete(Environment.CurrentDirectory & "\Programmed.png")
                xlSheet = Nothing
                xlBook = Nothing
                ' DisplayAlerts is a setting of the Excel application, so it is restored before
                ' the reference is released.
                xlExportApp.DisplayAlerts = True
                xlExportApp = Nothing
                ' Dropping the references and forcing a collection lets the runtime release its
                ' wrappers around the Excel objects.
                GC.Collect()
                Return
            Else
                ' The text export advances the progress once per SMS, so the maximum is the
                ' message count.
                prProgress.Start(New Object() {My.Resources.Messages.Exportando_SMS_a_ & My.Resources.Messages.Archivo, lstSMSSend.Count})

                Dim sSeparator As String
                ' A "txt" target is tab-separated; every other extension is separated by
                ' semicolons.
                sSeparator = IIf(sFileExtension = "txt", vbTab, ";")
                sTextExcel = My.Resources.Forms.Column_Date & sSeparator & _
                              My.Resources.Forms.Column_Time & sSeparator & _
                              My.Resources.Forms.Column_From & sSeparator & _
                              My.Resources.Forms.Column_Recipients & sSeparator & _
                              My.Resources.Forms.Column_Text & sSeparator & _
                              My.Resources.Forms.Column_State & vbCrLf
                'Create SMS's
                For Each sms As SMS In lstSMSSend
                    AddAtFrmProgressValue(1, -1, -1)
                    ' Fields are not quoted, so a separator inside the sender, recipients or text
                    ' shifts the columns of that row.
                    sTextExcel &= Utils.TranslateDate(sms.DateSend, False, False) & sSeparator & _
                                sms.TimeSend.ToString & sSeparator & _
                                sms.From & sSeparator & _
                                sms.Destinatario.ToString & sSeparator & _
                                sms.Text.Replace(vbCr, Nothing).Replace(vbLf, Nothing) & sSeparator & _
                                IIf(sms.Status = Nothing, My.Resources.Messages.Sent, My.Resources.Messages.Err & " (" & sms.Status & ")") & sNewLine
                Next

            End If

            Try
                ' The whole file is written in one call; an error here is reported to the user and
                ' the method then runs Finally as usual.
                IO.File.WriteAllText(sFileName, sTextExcel)
                If prProgress IsNot Nothing Then prProgress.Abort()
                Me.Invoke(New Action(Of String)(AddressOf Utils.ShowInformation), My.Resources.Messages.Export_data_OK)
            Catch ex As Exception
                Me.Invoke(New Action(Of String)(AddressOf Utils.ShowCritical), My.Resources.Messages.Operation_not_executed_with_errors & vbCrLf & ex.Message)
            End Try
        Catch ex As Exception
            ' Errors outside the inner Try blocks are written to the console and, but for a
            ' cancel, shown; a hidden Excel is closed.
            Console.WriteLine(ex.Message)
            ' Quit runs only if the failure came after an Excel instance was obtained.
            If xlExportApp IsNot Nothing Then xlExportApp.Quit()
            xlExportApp = Nothing
            ' A cancel is recognised by comparing the exception message with the resource text
            ' thrown by the dialog check.
            If ex.Message <> My.Resources.Messages.Operation_cancelled Then Me.Invoke(New Action(Of String)(AddressOf Utils.ShowCritical), My.Resources.Messages.Operation_not_executed_with_errors & vbCrLf & ex.Message)
        Finally
            ' Runs on every exit, including the early Return, so both shared handles are always
            ' cleared for the next export.
            If prProgress IsNot Nothing Then prProgress.Abort()
            prProgress = Nothing

            If prExecution IsNot Nothing Then prExecution.Abort()
            prExecution = Nothing
        End Try
    End Sub
#End Region
End Class
