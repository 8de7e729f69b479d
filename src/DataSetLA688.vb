''' <summary>
''' The archive: the four tables of the scale, bound by FormMain and FormRicerca and saved with its
''' schema in the .odcl/.odcw files.
''' </summary>
<System.ComponentModel.DesignerCategory("Code")> _
Public Class DataSetLA688
    Inherits DataSet

    ''' <summary>
    ''' Builds a data set of four tables with fixed column names and types, and exposes each table
    ''' through a read-only property that looks it up by name. No keys or relations are added, so
    ''' links such as CategoryId to Categories are not enforced here.
    ''' </summary>
    Public Sub New()
        MyBase.New("DataSetLA688")
        AddTable("Products", "ID", GetType(Integer), "Code", GetType(String), "Name", GetType(String), "Tare", GetType(Decimal), _
                 "Price", GetType(Decimal), "Expiry", GetType(Integer), "PerUnit", GetType(String), "UnitWeight", GetType(Decimal), _
                 "Ean", GetType(Integer), "PrintFormat", GetType(String), "CategoryId", GetType(Integer), "CustomerId", GetType(Integer), _
                 "Descriptions", GetType(String))
        AddTable("Customers", "ID", GetType(Integer), "Code", GetType(String), "Name", GetType(String), "Address", GetType(String), _
                 "City", GetType(String), "Iva", GetType(String))
        AddTable("Categories", "ID", GetType(Integer), "Name", GetType(String))
        AddTable("Freetext", "ID", GetType(Integer), "Head", GetType(String), "Text", GetType(String))
    End Sub

    ''' <summary>
    ''' Adds a table from pairs of column name and type.
    ''' </summary>
    Private Sub AddTable(ByVal name As String, ByVal ParamArray columns() As Object)
        Dim table As New DataTable(name)
        ' Arguments come as name and type pairs, so i steps by 2. For example, the 13 Products
        ' pairs give i = 0, 2, ..., 24. An odd count puts columns(i + 1) out of range.
        For i As Integer = 0 To columns.Length - 1 Step 2
            table.Columns.Add(CStr(columns(i)), CType(columns(i + 1), Type))
        Next
        Tables.Add(table)
    End Sub

    Public ReadOnly Property Products() As DataTable
        Get
            ' This name must match the one given to AddTable, or the lookup returns Nothing.
            Return Tables("Products")
        End Get
    End Property

    Public ReadOnly Property Customers() As DataTable
        Get
            Return Tables("Customers")
        End Get
    End Property

    Public ReadOnly Property Categories() As DataTable
        Get
            Return Tables("Categories")
        End Get
    End Property

    Public ReadOnly Property Freetext() As DataTable
        Get
            Return Tables("Freetext")
        End Get
    End Property

End Class
