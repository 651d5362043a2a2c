Namespace UiUtils.Numbers
''' <summary>
''' Draws a number in a panel with the images Numero0 to Numero9, one picture a digit.
''' </summary>
Module Numbers

    Sub PutNumber(ByVal pnNumber As Panel, ByVal iNumber As Integer)
        pnNumber.SuspendLayout()
        pnNumber.Controls.Clear()
        Dim iLeft As Integer = 0
        For Each chDigit As Char In CStr(iNumber)
            Dim imDigit As Image = CType(My.Resources.ResourceManager.GetObject("Numero" & chDigit), Image)
            ' The Tag keeps the digit that the picture shows.
            Dim pbDigit As New PictureBox With {.Image = imDigit, .Size = imDigit.Size, .Location = New Point(iLeft, (pnNumber.Height - imDigit.Height) \ 2), .Tag = chDigit}
            pnNumber.Controls.Add(pbDigit)
            iLeft += imDigit.Width
        Next
        pnNumber.Width = iLeft
        pnNumber.ResumeLayout()
    End Sub

End Module

End Namespace
