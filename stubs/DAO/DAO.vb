' Stand-in for the DAO engine (Microsoft Data Access Objects), with only the members that src/
' calls. It stores through SQLite (Mono.Data.Sqlite): the .mdb file is a SQLite file, and the
' connect string is ignored. A recordset keeps its rows with their rowids; Update runs an INSERT
' (after AddNew) or an UPDATE (after Edit), Delete a DELETE, all with parameters.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Class DBEngine
    Public ReadOnly Property Workspaces As New Workspaces
End Class

Public Class DBEngineClass
    Inherits DBEngine
End Class

Public Class Workspaces
    ' Only the default workspace exists.
    Private ReadOnly mWorkspaces As New List(Of Workspace) From {New Workspace}

    Default Public ReadOnly Property Item(ByVal Index As Integer) As Workspace
        Get
            Return mWorkspaces(Index)
        End Get
    End Property
End Class

Public Class Workspace
    Private ReadOnly mDatabases As New List(Of Database)

    Public Function OpenDatabase(ByVal Name As String, ByVal Options As Object, ByVal [ReadOnly] As Object, ByVal Connect As Object) As Database
        Dim strFile As String = Name.Replace("\"c, IO.Path.DirectorySeparatorChar)
        ' As DAO does, a missing file is an error, not a new database.
        If Not IO.File.Exists(strFile) Then
            Throw New IO.FileNotFoundException("Could not find file '" & Name & "'.", Name)
        End If
        Dim db As New Database(strFile)
        mDatabases.Add(db)
        Return db
    End Function

    ' Closing the workspace closes the databases it opened.
    Public Sub Close()
        For Each db As Database In mDatabases
            db.Close()
        Next
        mDatabases.Clear()
    End Sub
End Class

Public Class Database
    Private ReadOnly mConnection As SqliteConnection

    Friend Sub New(ByVal strFile As String)
        mConnection = New SqliteConnection("Data Source=" & strFile)
        mConnection.Open()
    End Sub

    Public Function OpenRecordset(ByVal Name As String) As Recordset
        Return New Recordset(mConnection, Name)
    End Function

    Public Sub Close()
        mConnection.Close()
    End Sub
End Class

Public Class Recordset
    Private ReadOnly mConnection As SqliteConnection
    Private ReadOnly mTable As String
    Private ReadOnly mColumns As New List(Of String)
    ' Each row holds its rowid first, then the columns of the query.
    Private ReadOnly mRows As New List(Of Object())
    Private mPosition As Integer = 0
    ' The copy buffer of AddNew or Edit; Nothing when neither is under way.
    Private mBuffer As Object()
    Private mAdding As Boolean

    Friend Sub New(ByVal connection As SqliteConnection, ByVal strSql As String)
        mConnection = connection
        mTable = Regex.Match(strSql, "\bFrom\s+(\w+)", RegexOptions.IgnoreCase).Groups(1).Value
        Dim strRowidSql As String = Regex.Replace(strSql, "^\s*Select\s+", "Select rowid, ", RegexOptions.IgnoreCase)
        Using cmd As New SqliteCommand(strRowidSql, mConnection)
            Using reader As SqliteDataReader = cmd.ExecuteReader()
                For i As Integer = 1 To reader.FieldCount - 1
                    mColumns.Add(reader.GetName(i))
                Next
                While reader.Read()
                    Dim row(reader.FieldCount - 1) As Object
                    reader.GetValues(row)
                    mRows.Add(row)
                End While
            End Using
        End Using
    End Sub

    Public ReadOnly Property Fields As New Fields(Me)

    Public ReadOnly Property EOF As Boolean
        Get
            Return mPosition >= mRows.Count
        End Get
    End Property

    Public ReadOnly Property RecordCount As Integer
        Get
            ' This counts all rows at once. In DAO, a dynaset's RecordCount counts only the rows
            ' visited until MoveLast.
            Return mRows.Count
        End Get
    End Property

    Public Sub MoveFirst()
        ' On an empty recordset this only sets the position, and EOF is True. DAO raises a
        ' no-current-record error.
        mPosition = 0
    End Sub

    Public Sub MoveLast()
        mPosition = mRows.Count - 1
    End Sub

    Public Sub MoveNext()
        mPosition += 1
    End Sub

    Public Sub Move(ByVal Rows As Integer)
        mPosition += Rows
    End Sub

    Public Sub AddNew()
        mBuffer = New Object(mColumns.Count) {}
        mAdding = True
    End Sub

    Public Sub Edit()
        mBuffer = CType(mRows(mPosition).Clone(), Object())
        mAdding = False
    End Sub

    Public Sub Update()
        Using cmd As New SqliteCommand(mConnection)
            Dim names As New List(Of String)
            Dim values As New List(Of String)
            For i As Integer = 0 To mColumns.Count - 1
                names.Add("""" & mColumns(i) & """")
                values.Add("@p" & i)
                cmd.Parameters.AddWithValue("@p" & i, If(mBuffer(i + 1), DBNull.Value))
            Next
            If mAdding Then
                cmd.CommandText = "Insert Into " & mTable & " (" & String.Join(", ", names) & ") Values (" & String.Join(", ", values) & ")"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "Select last_insert_rowid()"
                cmd.Parameters.Clear()
                mBuffer(0) = cmd.ExecuteScalar()
                mRows.Add(mBuffer)
            Else
                For i As Integer = 0 To names.Count - 1
                    names(i) = names(i) & " = " & values(i)
                Next
                cmd.CommandText = "Update " & mTable & " Set " & String.Join(", ", names) & " Where rowid = @rowid"
                cmd.Parameters.AddWithValue("@rowid", mBuffer(0))
                cmd.ExecuteNonQuery()
                mRows(mPosition) = mBuffer
            End If
        End Using
        mBuffer = Nothing
    End Sub

    Public Sub Delete()
        Using cmd As New SqliteCommand("Delete From " & mTable & " Where rowid = @rowid", mConnection)
            cmd.Parameters.AddWithValue("@rowid", mRows(mPosition)(0))
            ' The deleted row stays in mRows and remains readable at the current position. DAO
            ' raises an error when a deleted record is read.
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Close()
        mRows.Clear()
        mPosition = 0
    End Sub

    Friend Function ColumnIndex(ByVal Index As Object) As Integer
        If TypeOf Index Is String Then
            ' A field name not among the query's columns gives -1 here, so Value reads slot 0, the
            ' rowid. DAO instead raises an item-not-found error.
            Return mColumns.FindIndex(Function(c) String.Equals(c, CStr(Index), StringComparison.OrdinalIgnoreCase))
        End If
        Return Convert.ToInt32(Index)
    End Function

    Friend Property Value(ByVal nColumn As Integer) As Object
        Get
            If mBuffer IsNot Nothing Then Return mBuffer(nColumn + 1)
            Return mRows(mPosition)(nColumn + 1)
        End Get
        Set(ByVal value As Object)
            mBuffer(nColumn + 1) = value
        End Set
    End Property
End Class

Public Class Fields
    Private ReadOnly mRecordset As Recordset

    Friend Sub New(ByVal rs As Recordset)
        mRecordset = rs
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Object) As Field
        Get
            Return New Field(mRecordset, mRecordset.ColumnIndex(Index))
        End Get
    End Property
End Class

Public Class Field
    Private ReadOnly mRecordset As Recordset
    Private ReadOnly mColumn As Integer

    Friend Sub New(ByVal rs As Recordset, ByVal nColumn As Integer)
        mRecordset = rs
        mColumn = nColumn
    End Sub

    Public Property Value As Object
        Get
            Return mRecordset.Value(mColumn)
        End Get
        Set(ByVal value As Object)
            mRecordset.Value(mColumn) = value
        End Set
    End Property
End Class
