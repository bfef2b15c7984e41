' Stand-in for Excel's automation object, with only what StatForm's export uses: CreateObject
' finds Application by its ProgId. A sheet keeps its cells and writes each cell as it is set to
' standard output (row, column and value, separated by tabs), so an export can be seen.
Imports System.Runtime.InteropServices

<ProgId("Excel.Application")>
Public Class Application
    Public Property Visible As Boolean
    Public ReadOnly Property Workbooks As New Workbooks
End Class

Public Class Workbooks
    Private ReadOnly mWorkbooks As New List(Of Workbook)

    Public Function Add() As Workbook
        mWorkbooks.Add(New Workbook)
        Return mWorkbooks(mWorkbooks.Count - 1)
    End Function
End Class

Public Class Workbook
    ' A new workbook has one sheet; sheets are numbered from 1.
    Private ReadOnly mWorksheets As New List(Of Worksheet) From {New Worksheet}

    Public ReadOnly Property Worksheets(ByVal Index As Integer) As Worksheet
        Get
            Return mWorksheets(Index - 1)
        End Get
    End Property
End Class

Public Class Worksheet
    Private ReadOnly mCells As New Dictionary(Of String, Range)

    ' Reads as the cell's Range; setting it sets that cell's value.
    Public Property Cells(ByVal Row As Integer, ByVal Column As Integer) As Object
        Get
            Dim strKey As String = Row & "," & Column
            If Not mCells.ContainsKey(strKey) Then
                mCells(strKey) = New Range(Row, Column)
            End If
            Return mCells(strKey)
        End Get
        Set(ByVal value As Object)
            DirectCast(Cells(Row, Column), Range).Value = value
        End Set
    End Property
End Class

Public Class Range
    Private ReadOnly mRow As Integer
    Private ReadOnly mColumn As Integer
    Private mValue As Object

    Friend Sub New(ByVal Row As Integer, ByVal Column As Integer)
        mRow = Row
        mColumn = Column
    End Sub

    Public Property Value As Object
        Get
            Return mValue
        End Get
        Set(ByVal value As Object)
            mValue = value
            Console.WriteLine(mRow & vbTab & mColumn & vbTab & Convert.ToString(value))
        End Set
    End Property
End Class
