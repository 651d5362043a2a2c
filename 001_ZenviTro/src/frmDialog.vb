''' <summary>
''' Small dialog built in code: a title, labels and a choice among radio buttons, with an accept and a
''' cancel button. GetCheckedRadioButton gives the value of the checked one.
''' </summary>
Public Class frmDialog
    Inherits System.Windows.Forms.Form

    ''' <summary>What the dialog shows, in order: a label's text, or a radio button's text or image, value, check and focus.</summary>
    Private lItems As New List(Of Object())
    Private lRadioButtons As New List(Of RadioButton)
    Private strAccept, strCancel As String

    ''' <summary>
    ''' Without bControlBox the title bar has no close box: the dialog ends through its buttons.
    ''' </summary>
    Public Sub New(ByVal strTitle As String, ByVal strAcceptText As String, ByVal strCancelText As String, ByVal bControlBox As Boolean)
        strAccept = strAcceptText
        strCancel = strCancelText
        Me.Text = strTitle
        Me.ControlBox = bControlBox
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.AutoSize = True
        Me.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
    End Sub

    Public Sub AddLabel(ByVal strText As String)
        lItems.Add(New Object() {strText})
    End Sub

    ''' <summary>
    ''' Adds a choice showing the text or image oContent; oValue is what GetCheckedRadioButton gives
    ''' when it is the checked one, and bFocus gives it the focus.
    ''' </summary>
    Public Sub AddRadioButton(ByVal oContent As Object, ByVal oValue As Object, ByVal bChecked As Boolean, ByVal bFocus As Boolean)
        lItems.Add(New Object() {oContent, oValue, bChecked, bFocus})
    End Sub

    Public Function GetCheckedRadioButton() As Object
        For Each rb As RadioButton In lRadioButtons
            If rb.Checked Then Return rb.Tag
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The controls are made when the dialog opens, on the thread that shows it: under Mono, text
    ''' measured on two threads at once corrupts the drawing library.
    ''' </summary>
    Private Sub frmDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim flpContent As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .Padding = New Padding(8)}
        For Each oItem As Object() In lItems
            If oItem.Length = 1 Then
                flpContent.Controls.Add(New Label With {.Text = oItem(0), .AutoSize = True})
                Continue For
            End If
            Dim rb As New RadioButton With {.Tag = oItem(1), .Checked = oItem(2), .AutoSize = TypeOf oItem(0) Is String}
            If rb.AutoSize Then
                rb.Text = oItem(0)
            Else
                rb.Image = oItem(0)
                rb.ImageAlign = ContentAlignment.MiddleRight
                rb.Size = New Size(oItem(0).Width + 24, oItem(0).Height + 8)
            End If
            lRadioButtons.Add(rb)
            flpContent.Controls.Add(rb)
            If oItem(3) Then AddHandler Me.Shown, Sub() rb.Select()
        Next
        Dim buAccept As New Button With {.Text = strAccept, .DialogResult = Windows.Forms.DialogResult.OK, .AutoSize = True}
        Dim buCancel As New Button With {.Text = strCancel, .DialogResult = Windows.Forms.DialogResult.Cancel, .AutoSize = True}
        Dim flpButtons As New FlowLayoutPanel With {.AutoSize = True}
        flpButtons.Controls.AddRange(New Control() {buAccept, buCancel})
        flpContent.Controls.Add(flpButtons)
        Me.Controls.Add(flpContent)
        Me.AcceptButton = buAccept
        Me.CancelButton = buCancel
    End Sub

End Class
