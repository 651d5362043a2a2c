''' <summary>
''' A column collection that becomes the owning list view's own collection. The constructor writes
''' itself into the list view's private "columns" field by reflection when that field exists. Each
''' column is added with empty text, either tagged with a resource string and sized to its header,
''' or as a zero-width placeholder. The width of each column at the moment it is added is recorded
''' and read back through the default Width indexer.
''' </summary>
Public Class MyColumns : Inherits ListView.ColumnHeaderCollection

#Region " Miembros "

    Private lColumnsWidth As List(Of Integer)

#End Region

    Public Sub New(ByVal owner As ListView)
        MyBase.New(owner)
        lColumnsWidth = New List(Of Integer)
        ' Under Mono a new collection keeps a list of its own: it becomes the list view's collection.
        Dim fiColumns As Reflection.FieldInfo = GetType(ListView).GetField("columns", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If fiColumns IsNot Nothing Then fiColumns.SetValue(owner, Me)

    End Sub

#Region " Propiedades "

    Default Public ReadOnly Property Width(ByVal iIndex As Integer) As Integer
        Get
            Return lColumnsWidth.Item(iIndex)
        End Get
    End Property

#End Region

#Region "Constructores"

    Public Sub AddColumnLanguage(ByVal strResourceString As String, Optional ByVal hAlign As HorizontalAlignment = HorizontalAlignment.Left)
        MyBase.Add("", -2, hAlign).Tag = strResourceString
        lColumnsWidth.Add(MyBase.Item(Count - 1).Width)

    End Sub

    Public Overloads Sub AddEmptyColumn()
        MyBase.Add("", 0)
        lColumnsWidth.Add(MyBase.Item(Count - 1).Width)
    End Sub

#End Region

End Class
