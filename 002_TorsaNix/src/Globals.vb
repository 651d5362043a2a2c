''' <summary>
''' Holds the shared login and password strings, plus the enums for SMS send state and list sort
''' order.
''' </summary>
Public Module Globals
   Friend g_strLogin As String
   Friend g_strPassword As String

   Enum eStateSMS
       SentOk = 0
       SentWithErrors = 1
       Programmed = 2
       Unknown = 3
   End Enum

   Enum eSortType
       None = 0
       DateTime = 1
       From = 2
       Destinatario = 3
       Text = 4
   End Enum

 End Module
