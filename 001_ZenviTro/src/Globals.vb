Public Module Globals
    ''' <summary>
    ''' Cache of the SMS that UtilsSMS.GetSMS read last, served again in local mode.
    ''' </summary>
    Friend lColSMS As ColOfSMS

    Friend ReadOnly k_ColorFondoGris As Color = Color.FromArgb(201, 206, 210)
    Friend ReadOnly k_ColorError As Color = Color.FromArgb(255, 192, 192)
    Friend ReadOnly k_ThumbSize As New Size(64, 64)
End Module
