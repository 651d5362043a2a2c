Option Strict On
Option Explicit On

Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class Forms
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
            MyBase.New()
        End Sub
        
        '<summary>
        '  Devuelve la instancia de ResourceManager almacenada en caché utilizada por esta clase.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZenviTro.Forms", GetType(Forms).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Invalida la propiedad CurrentUICulture del subproceso actual para todas las
        '  búsquedas de recursos mediante esta clase de recursos fuertemente tipados.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property All_files_for_dialog() As String
            Get
                Return ResourceManager.GetString("All_files_for_dialog", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Close() As String
            Get
                Return ResourceManager.GetString("Close", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Column_Date() As String
            Get
                Return ResourceManager.GetString("Column_Date", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Column_Date_and_Time() As String
            Get
                Return ResourceManager.GetString("Column_Date_and_Time", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Column_Date_Creation() As String
            Get
                Return ResourceManager.GetString("Column_Date_Creation", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Column_Exist_Number() As String
            Get
                Return ResourceManager.GetString("Column_Exist_Number", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Column_Exist_User() As String
            Get
                Return ResourceManager.GetString("Column_Exist_User", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Column_From() As String
            Get
                Return ResourceManager.GetString("Column_From", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Column_Members() As String
            Get
                Return ResourceManager.GetString("Column_Members", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Column_Name() As String
            Get
                Return ResourceManager.GetString("Column_Name", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Column_Number() As String
            Get
                Return ResourceManager.GetString("Column_Number", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Column_Recipient() As String
            Get
                Return ResourceManager.GetString("Column_Recipient", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Column_Recipients() As String
            Get
                Return ResourceManager.GetString("Column_Recipients", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Column_Since() As String
            Get
                Return ResourceManager.GetString("Column_Since", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Column_Size() As String
            Get
                Return ResourceManager.GetString("Column_Size", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Column_State() As String
            Get
                Return ResourceManager.GetString("Column_State", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Column_Text() As String
            Get
                Return ResourceManager.GetString("Column_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Column_Time() As String
            Get
                Return ResourceManager.GetString("Column_Time", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Column_Type() As String
            Get
                Return ResourceManager.GetString("Column_Type", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property CSV_file_for_dialog() As String
            Get
                Return ResourceManager.GetString("CSV_file_for_dialog", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Desktop() As String
            Get
                Return ResourceManager.GetString("Desktop", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Dimensions() As String
            Get
                Return ResourceManager.GetString("Dimensions", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Duration() As String
            Get
                Return ResourceManager.GetString("Duration", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property File() As String
            Get
                Return ResourceManager.GetString("File", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Find_Date() As String
            Get
                Return ResourceManager.GetString("Find_Date", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Find_From() As String
            Get
                Return ResourceManager.GetString("Find_From", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Find_Name_To() As String
            Get
                Return ResourceManager.GetString("Find_Name_To", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Find_Number_To() As String
            Get
                Return ResourceManager.GetString("Find_Number_To", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Find_Text() As String
            Get
                Return ResourceManager.GetString("Find_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Game() As String
            Get
                Return ResourceManager.GetString("Game", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Image() As String
            Get
                Return ResourceManager.GetString("Image", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property My_Documents() As String
            Get
                Return ResourceManager.GetString("My_Documents", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property My_PC() As String
            Get
                Return ResourceManager.GetString("My_PC", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Name() As String
            Get
                Return ResourceManager.GetString("Name", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property No() As String
            Get
                Return ResourceManager.GetString("No", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property None() As String
            Get
                Return ResourceManager.GetString("None", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Normal() As String
            Get
                Return ResourceManager.GetString("Normal", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Number() As String
            Get
                Return ResourceManager.GetString("Number", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Origin_import() As String
            Get
                Return ResourceManager.GetString("Origin_import", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Programmed() As String
            Get
                Return ResourceManager.GetString("Programmed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Save_image() As String
            Get
                Return ResourceManager.GetString("Save_image", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Size() As String
            Get
                Return ResourceManager.GetString("Size", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Sound() As String
            Get
                Return ResourceManager.GetString("Sound", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Text_file_for_dialog() As String
            Get
                Return ResourceManager.GetString("Text_file_for_dialog", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Type_file_CSV() As String
            Get
                Return ResourceManager.GetString("Type_file_CSV", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Type_file_Excel() As String
            Get
                Return ResourceManager.GetString("Type_file_Excel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Type_file_export() As String
            Get
                Return ResourceManager.GetString("Type_file_export", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Type_file_Outlook() As String
            Get
                Return ResourceManager.GetString("Type_file_Outlook", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Type_file_tabs() As String
            Get
                Return ResourceManager.GetString("Type_file_tabs", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Yes() As String
            Get
                Return ResourceManager.GetString("Yes", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
