' Stand-in for ADODB (Microsoft ActiveX Data Objects), a COM library that can't be had here.
' Only the members JB2008Z calls; it hands the given SQL on to SQLite through Mono.Data.Sqlite.
Imports System.Collections.Generic
Imports System.Data
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ADODB

    Public Enum CursorTypeEnum
        adOpenUnspecified = -1
        adOpenDynamic = 2
    End Enum

    Public Enum LockTypeEnum
        adLockUnspecified = -1
        adLockOptimistic = 3
    End Enum

    ''' <summary>A named value: a connection property, or a field of the current row.</summary>
    Public Class Field
        Private ReadOnly owner As Recordset
        Private ReadOnly name As String
        Private stored As Object

        Friend Sub New(owner As Recordset, name As String)
            Me.owner = owner
            Me.name = name
        End Sub

        Public Property Value As Object
            Get
                If owner Is Nothing Then Return stored
                Return owner.CurrentRow()(name)
            End Get
            Set(value As Object)
                If owner Is Nothing Then stored = value Else owner.CurrentRow()(name) = value
            End Set
        End Property
    End Class

    Public Class Fields
        Private ReadOnly owner As Recordset

        Friend Sub New(owner As Recordset)
            Me.owner = owner
        End Sub

        ''' <summary>Field names match without regard to case, as DataTable columns do.</summary>
        Default Public ReadOnly Property Item(name As String) As Field
            Get
                Return New Field(owner, owner.CurrentRow().Table.Columns(name).ColumnName)
            End Get
        End Property
    End Class

    Public Class Connection
        Public Provider As String
        Public ConnectionString As String
        Private ReadOnly props As New Dictionary(Of String, Field)(StringComparer.OrdinalIgnoreCase)
        Friend Db As SqliteConnection

        Public ReadOnly Property Properties(name As String) As Field
            Get
                If Not props.ContainsKey(name) Then props(name) = New Field(Nothing, name)
                Return props(name)
            End Get
        End Property

        ''' <summary>Opens the database file named by "Data Source" (property or connection string).</summary>
        Public Sub Open()
            Dim file As String = CStr(Properties("Data Source").Value)
            If ConnectionString <> "" Then file = Regex.Match(ConnectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
            ' Only the file is used: Provider and the "Jet OLEDB:Database Password" property are
            ' ignored, unlike ADO, where they pick the Jet driver and unlock the database.
            Db = New SqliteConnection("Data Source=" & file.Replace("\", "/") & ";FailIfMissing=True")
            Db.Open()
        End Sub

        Public Sub Close()
            Db.Close()
            Db = Nothing
        End Sub

        ' 1 (adStateOpen) while open, else 0.
        Public ReadOnly Property State As Integer
            Get
                Return If(Db Is Nothing, 0, 1)
            End Get
        End Property

        Public Function Execute(sql As String) As Recordset
            Dim rs As New Recordset
            rs.Open(sql, Me)
            Return rs
        End Function
    End Class

    ''' <summary>All rows of the query are read on Open; Update writes the current row back to its table by ID.</summary>
    Public Class Recordset
        Public CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified
        Public LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified
        Public ActiveConnection As Connection
        Private rows As DataTable
        Private position As Integer
        Private tableName As String
        Private added As DataRow

        ''' <summary>
        ''' The CursorType and LockType arguments and fields are ignored and all rows are read at
        ''' once, unlike ADO, where they choose the cursor and locking.
        ''' </summary>
        Public Sub Open(Optional Source As Object = Nothing, Optional ActiveConnection As Object = Nothing,
                        Optional CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified,
                        Optional LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified,
                        Optional Options As Integer = -1)
            If TypeOf ActiveConnection Is Connection Then Me.ActiveConnection = ActiveConnection
            Dim sql As String = CStr(Source)
            ' Options 2 is adCmdTable: Source names a table.
            If Options = 2 Then sql = "select * From " & sql
            tableName = Regex.Match(sql, "\bfrom\s+([^\s;]+)", RegexOptions.IgnoreCase).Groups(1).Value
            rows = New DataTable
            Using adapter As New SqliteDataAdapter(sql, Me.ActiveConnection.Db)
                adapter.Fill(rows)
            End Using
            position = 0
            added = Nothing
        End Sub

        Public Sub Close()
            rows = Nothing
        End Sub

        ''' <summary>
        ''' RecordCount always gives the row count here; ADO gives -1 for some cursor types.
        ''' </summary>
        Public ReadOnly Property RecordCount As Integer
            Get
                Return rows.Rows.Count
            End Get
        End Property

        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(Me)
            End Get
        End Property

        Friend Function CurrentRow() As DataRow
            If added IsNot Nothing Then Return added
            If position >= rows.Rows.Count Then Throw New InvalidOperationException("Either BOF or EOF is True.")
            Return rows.Rows(position)
        End Function

        ''' <summary>
        ''' MoveNext at the end does not fail here, as it does in ADO.
        ''' </summary>
        Public Sub MoveNext()
            position += 1
        End Sub

        Public Sub AddNew()
            added = rows.NewRow()
        End Sub

        ''' <summary>
        ''' Update writes every column and finds the row by a column named ID, which ADO does not
        ''' require.
        ''' </summary>
        Public Sub Update()
            Dim row As DataRow = CurrentRow()
            Dim names As New List(Of String)
            For Each col As DataColumn In rows.Columns
                If added Is Nothing OrElse Not row.IsNull(col) Then names.Add(col.ColumnName)
            Next
            Using cmd As SqliteCommand = ActiveConnection.Db.CreateCommand()
                If added IsNot Nothing Then
                    cmd.CommandText = "INSERT INTO [" & tableName & "] ([" & String.Join("], [", names) & "]) VALUES (@p" &
                        String.Join(", @p", Linq.Enumerable.Range(0, names.Count)) & ")"
                Else
                    Dim sets As New List(Of String)
                    For k As Integer = 0 To names.Count - 1
                        sets.Add("[" & names(k) & "] = @p" & k)
                    Next
                    cmd.CommandText = "UPDATE [" & tableName & "] SET " & String.Join(", ", sets) & " WHERE ID = @id"
                    cmd.Parameters.AddWithValue("@id", row("ID"))
                End If
                For k As Integer = 0 To names.Count - 1
                    cmd.Parameters.AddWithValue("@p" & k, row(names(k)))
                Next
                cmd.ExecuteNonQuery()
            End Using
            If added IsNot Nothing Then rows.Rows.Add(added) : added = Nothing
        End Sub
    End Class

End Namespace
