''' <summary>
''' A stand-in for Excel, which is not to be had here: only the members that the program calls.
''' A worksheet keeps the cells it is given, and Workbook.Close(True, file) writes them to that
''' file, a row a line and a tab between cells. Column widths and number formats are kept only.
''' </summary>
Public Class ApplicationClass
    Public ReadOnly Property Workbooks As New Workbooks

    Public Sub Quit()
    End Sub
End Class

Public Class Workbooks
    Public Function Add() As Workbook
        Return New Workbook
    End Function
End Class

Public Class Workbook
    Private ReadOnly _Sheet As New Worksheet

    ''' <summary>A new workbook holds one sheet, number 1.</summary>
    Public ReadOnly Property Worksheets(ByVal Index As Object) As Worksheet
        Get
            If CInt(Index) <> 1 Then Throw New ArgumentOutOfRangeException("Index")
            Return _Sheet
        End Get
    End Property

    Public Sub Close(ByVal SaveChanges As Object, ByVal Filename As Object)
        If CBool(SaveChanges) Then IO.File.WriteAllLines(CStr(Filename), _Sheet.Lines())
    End Sub
End Class

Public Class Worksheet
    Private ReadOnly _Cells As New Dictionary(Of Integer, Dictionary(Of Integer, Object))

    Public Property Cells(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Object
        Get
            If _Cells.ContainsKey(RowIndex) AndAlso _Cells(RowIndex).ContainsKey(ColumnIndex) Then Return _Cells(RowIndex)(ColumnIndex)
            Return Nothing
        End Get
        Set(ByVal value As Object)
            If Not _Cells.ContainsKey(RowIndex) Then _Cells(RowIndex) = New Dictionary(Of Integer, Object)
            _Cells(RowIndex)(ColumnIndex) = value
        End Set
    End Property

    Public Function Range(ByVal Cell1 As Object, ByVal Cell2 As Object) As Range
        Return New Range
    End Function

    ''' <summary>Rows 1 to the last one used, each with columns 1 to its last one used.</summary>
    Friend Function Lines() As List(Of String)
        Dim result As New List(Of String)
        If _Cells.Count = 0 Then Return result
        For intRow As Integer = 1 To _Cells.Keys.Max()
            Dim strCells As New List(Of String)
            If _Cells.ContainsKey(intRow) Then
                For intColumn As Integer = 1 To _Cells(intRow).Keys.Max()
                    strCells.Add(CStr(Cells(intRow, intColumn)))
                Next
            End If
            result.Add(String.Join(vbTab, strCells))
        Next
        Return result
    End Function
End Class

Public Class Range
    Public Property ColumnWidth As Object
    Public Property NumberFormat As Object
End Class
