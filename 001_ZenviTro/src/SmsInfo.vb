Imports TorsaNix

''' <summary>
''' Estados en los que se puede encontrar un mensaje SMS:
''' No enviado
''' Enviado
''' Terminado con error de envío
''' </summary>
''' <remarks></remarks>
Public Enum StatusSMSToSend
    Waiting
    Sent
    Err
End Enum

''' <summary>
''' Información disponibles sobre un mensaje.
''' </summary>
''' <remarks></remarks>
Public Class SmsInfo
    Public dDateTime As DateTime 'Fecha de envío
    Public strRemite As String 'Nombre + ':' + número del remitente
    Public caDestinatarios As ColOfAddress
    Public iDestinatarios As Int32
    Public strText As String 'Texto del sms
    Public iMinutes As Integer 'Minutos que hay que esperar para el envío
    Public strFilePath As String 'Archivo adjundo, si lo hubiera
    Public bUnicode As Boolean

    ''' <summary>
    ''' Every new message starts as Waiting.
    ''' </summary>
    Public eState As StatusSMSToSend = StatusSMSToSend.Waiting 'Estado en el que se encuentra el SMS. El valor se profundiza y se conoce su valor a través de la clase StatusSMSToSend.
    ''' <summary>
    ''' By default there is no wait, one recipient, no attachment and no Unicode.
    ''' </summary>
    Public Sub New(remite As String, caSendTo As ColOfAddress, text As String, Optional minutes As Integer = 0, Optional TotalDestinatarios As Int32 = 1, Optional filepath As String = Nothing, Optional bSendUnicode As Boolean = False)
        ' Set when the object is built, not when the message goes out.
        dDateTime = Now
        strRemite = remite
        caDestinatarios = caSendTo
        ' Taken as given; it is not counted from caSendTo.
        iDestinatarios = TotalDestinatarios
        strText = text
        iMinutes = minutes
        strFilePath = filepath
        bUnicode = bSendUnicode
    End Sub
End Class
