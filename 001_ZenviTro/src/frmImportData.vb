Imports System.IO
Imports TorsaNix

Public Class frmImportData
    'This form only can be used for calls ShowDialog.
    ' Its purpose is import addresses from a text file to SMS control
    Inherits frmGeneric
    Dim lAddresses As New ColOfAddress
    ''' <summary>
    ''' After Cancel the collection is returned empty.
    ''' </summary>
    Public Function Show() As ColOfAddress
        ShowDialog()
        Return lAddresses
    End Function
    Private Sub frmImportData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Show only text files
        OpenFileDialog1.Title = My.Resources.Forms.Origin_import
        OpenFileDialog1.Filter = My.Resources.Forms.Text_file_for_dialog & "|" & My.Resources.Forms.CSV_file_for_dialog & "|" & My.Resources.Forms.All_files_for_dialog
    End Sub

    Private Function GetSeparator() As String
        'Retrieve separator chars selected
        If rbTab.Checked Then
            Return vbTab
        ElseIf rbPyC.Checked Then
            Return ";"
        ElseIf rbC.Checked Then
            Return ","
        ElseIf rbEsp.Checked Then
            Return " "
        Else
            Return txSep.Text
        End If
    End Function
    
    Private Sub buSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buSelect.Click
        'Select source file
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        txFile.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub buAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buAccept.Click
        'Check initial elements and read file
        Me.DialogResult = Windows.Forms.DialogResult.Ignore
        Dim strSep As String = GetSeparator()
        ' An empty string equals Nothing, so an empty custom separator stops here.
        If strSep = Nothing Then
            ShowExclamation(My.Resources.Messages.Separator_needed)
            Exit Sub
        End If
        If Not IO.File.Exists(txFile.Text) Then
            ShowCritical(My.Resources.Messages.Selected_file_not_exists)
            Exit Sub
        End If
        Try
            'Import phones int collection
            Dim strContent As String = IO.File.ReadAllText(txFile.Text)
            If strContent = Nothing Then
                Throw New Exception(My.Resources.Messages.Content_file_not_valid)
            End If
            ' Each line ends with CRLF or LF, so a trailing line end adds one empty address.
            Dim sLines As String() = strContent.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
            For Each sLine As String In sLines
                Dim newAddress As New Address
                Try
                    ' The whole separator splits, even one of several characters.
                    newAddress.Name = (sLine.Split(New String() {strSep}, StringSplitOptions.None))(0)
                    ' A line without the separator throws on index 1 and keeps the whole line as
                    ' Name, with Number unset; "Shop;123" gives Name "Shop" and Number "123".
                    newAddress.Number = (sLine.Split(New String() {strSep}, StringSplitOptions.None))(1)
                Catch ex As Exception
                    newAddress.Name = sLine
                End Try
                lAddresses.Add(newAddress)
            Next
        Catch ex As Exception
            ShowCritical(My.Resources.Messages.Not_import_data & vbCrLf & ex.Message)
        End Try
        ' Reached even after an import error, so the caller gets whatever rows were added before
        ' it.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Function ValidateContent(ByVal strValue As String) As String
        'Return valid string, while not follow restrictions of SMS content
        strValue = Replace(strValue, vbCr, Nothing)
        strValue = Replace(strValue, vbLf, Nothing)
        strValue = Replace(strValue, vbCrLf, Nothing)
        strValue = Replace(strValue, vbTab, Nothing)
        Return Trim(strValue)
    End Function

    Private Sub frmImportData_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'If closing unexpectly, block all
        e.Cancel = Me.DialogResult = Windows.Forms.DialogResult.Ignore
    End Sub

    Private Sub txFile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txFile.TextChanged
        'Verify content and check radio button for type of separated file
        Dim iDot As Integer = txFile.Text.LastIndexOf(".")
        If iDot < 0 Then Exit Sub
        Dim Ext As String = txFile.Text.Substring(iDot).ToLower
        If Ext = ".csv" Then
            rbPyC.Checked = True
        ElseIf Ext = ".txt" Then
            rbTab.Checked = True
        End If
    End Sub

    Private Sub rbOther_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbOther.CheckedChanged
        'Enable custom separator
        txSep.Enabled = rbOther.Checked
    End Sub
End Class
