' Builds a table of string cells and computes one summary value per column. Each header added
' reserves a matching slot in calcValues set to -1, so a column's index in headers is also its
' index in calcValues. Cells are appended to the last row, and addRow starts a new one. Each
' Calculate method finds a column by header name, records its index in indicesCalculated and
' overwrites that slot with a sum, average, count or last value. Lookups return empty, "" or
' Nothing for missing headers or cells instead of throwing.
Imports System.Math
Public Class report
    Public headers As ArrayList
    Public rows As ArrayList
    Public criteriaName As ArrayList
    Public criteriaValues As ArrayList
    Public title As String
    ''' <summary>
    ''' Used only to give blank headers distinct names such as "0*" and "1*", so each one can still
    ''' be found by IndexOf.
    ''' </summary>
    Public blankColCount As Integer = 0
    ''' <summary>
    ''' An entry stays -1 until its column is calculated, and it may then hold a number or a string.
    ''' </summary>
    Public calcValues As ArrayList
    ''' <summary>
    ''' Lists column indices in calculation order, and an index appears again each time its column
    ''' is recalculated.
    ''' </summary>
    Public indicesCalculated As ArrayList
    Public Sub New()
        headers = New ArrayList()
        rows = New ArrayList()
        criteriaName = New ArrayList()
        criteriaValues = New ArrayList()
        calcValues = New ArrayList()
        indicesCalculated = New ArrayList()
    End Sub


    Public Sub addHeader(ByVal value As String)
        ' A header of only whitespace counts as blank, and value must not be Nothing because Trim
        ' is called on it.
        If (String.IsNullOrEmpty(value.Trim())) Then
            headers.Add(blankColCount.ToString() + "*")
            blankColCount = blankColCount + 1
            calcValues.Add(-1)
        Else
            headers.Add(value)
            calcValues.Add(-1)
        End If

    End Sub

    Public Sub addCriteriaName(ByVal value As String)
        criteriaName.Add(value)
    End Sub
    Public Sub addCriteriaValue(ByVal value As String)
        criteriaValues.Add(value)
    End Sub

    ''' <summary>
    ''' The first value creates a row automatically, and rows may end up with different cell counts,
    ''' which is why later lookups guard against short rows.
    ''' </summary>
    Public Sub addValue(ByVal value As String)
        If (rows.Count() <= 0) Then
            addRow()
        End If
        Dim currRowObj As ArrayList = rows(rows.Count() - 1)
        currRowObj.Add(value)
    End Sub
    Public Sub addRow()
        rows.Add(New ArrayList())
    End Sub

    ''' <summary>
    ''' IndexOf returns the first match, so a repeated header name always resolves to its first
    ''' column, and an absent name gives -1.
    ''' </summary>
    Public Function getColumnIdx(ByVal n As String) As Integer
        Return headers.IndexOf(n)
    End Function

    Public Function getColumnNameByIdx(ByVal i As Integer) As String
        Try
            Return headers(i).ToString()
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns one entry per row, with Nothing where a row is too short, so each position matches
    ''' its row index.
    ''' </summary>
    Public Function getAllValuesByHeader(ByVal header As String) As ArrayList
        Dim colIdx As Integer = getColumnIdx(header)
        Dim r As ArrayList = New ArrayList()
        Dim row As ArrayList
        If (colIdx < 0) Then
            'header is not available
            Return r
        End If
        For Each row In rows
            'Data
            Try
                r.Add(row(colIdx))
            Catch ex As Exception
                r.Add(Nothing)
            End Try
        Next
        Return r
    End Function

    Public Function getValueByHeaderAndRow(ByVal header As String, ByVal rowIdx As Integer) As String
        ' A row past the end returns Nothing, while a missing header or cell returns "", which
        ' lets callers tell the end of the rows apart from a gap.
        If (rowIdx > rows.Count() - 1) Then
            Return Nothing
        End If
        Dim colIdx As Integer = getColumnIdx(header)
        If (colIdx < 0) Then
            'header is not available
            Return ""
        End If
        Try
            Dim row As ArrayList = rows(rowIdx)
            Return row(colIdx)
        Catch ex As Exception
            Return ""
        End Try

    End Function

    Public Function CalculateColumnToSum(ByVal colName As String) As Boolean
        Dim colIdx As Integer = getColumnIdx(colName)
        If (colIdx < 0) Then
            'header is not available
            Return False
        End If
        indicesCalculated.Add(colIdx)
        ' This replaces the -1 placeholder, and the numeric text is converted and added
        ' numerically.
        calcValues(colIdx) = 0
        Dim row As ArrayList
        For Each row In rows
            'Data
            If (row.Count() > colIdx) Then
                Dim tempVal As String = row(colIdx)
                tempVal = tempVal.Replace("*", "")
                If (tempVal.Contains("/")) Then
                    tempVal = tempVal.Substring(0, tempVal.IndexOf("/"))
                End If
                ' Stars and anything from "/" on are stripped first and anything still not numeric
                ' is skipped, so "45", "12*", "3/45" and "DNB" sum to 60.
                If (IsNumeric(tempVal)) Then
                    calcValues(colIdx) += tempVal
                End If
            End If
        Next
        Return True
    End Function

    Public Function CalculateColumnToAvg(ByVal colName As String) As Boolean
        Dim colIdx As Integer = getColumnIdx(colName)
        If (colIdx < 0) Then
            'header is not available
            Return False
        End If
        indicesCalculated.Add(colIdx)
        ' Only cells that are numeric after stripping are counted, so text and missing cells do
        ' not lower the average.
        Dim rowCount = 0
        calcValues(colIdx) = 0
        Dim row As ArrayList
        For Each row In rows
            'Data
            If (row.Count() > colIdx) Then
                Dim tempVal As String = row(colIdx)
                tempVal = tempVal.Replace("*", "")
                If (tempVal.Contains("/")) Then
                    tempVal = tempVal.Substring(0, tempVal.IndexOf("/"))
                End If
                If (IsNumeric(tempVal)) Then
                    rowCount += 1
                    calcValues(colIdx) += tempVal
                End If
            End If
        Next
        ' The same rows average 60 / 3 = 20; with no numeric value this is 0 / 0, giving NaN.
        Dim avg As Double = Math.Round(calcValues(colIdx) / rowCount, 2)
        calcValues(colIdx) = avg
        Return True
    End Function

    Public Function CalculateColumnToCount(ByVal colName As String, ByVal countingValue As String) As Boolean
        Dim colIdx As Integer = getColumnIdx(colName)
        If (colIdx < 0) Then
            'header is not available
            Return False
        End If
        indicesCalculated.Add(colIdx)
        ' The result is an integer count of matching cells.
        calcValues(colIdx) = 0
        Dim row As ArrayList
        For Each row In rows
            'Data
            If (row.Count() > colIdx) Then
                Dim tempVal As String = row(colIdx)
                tempVal = tempVal.Replace("*", "")
                If (tempVal.Contains("/")) Then
                    tempVal = tempVal.Substring(0, tempVal.IndexOf("/"))
                End If
                ' The comparison is exact after removing "*" and anything from "/" on, so counting "0"
                ' also counts "0*" and "0/12".
                If (tempVal.Equals(countingValue)) Then
                    calcValues(colIdx) += 1
                End If
            End If
        Next
        Return True
    End Function

    Public Function CalculateColumnToShow(ByVal colName As String) As Boolean
        Dim colIdx As Integer = getColumnIdx(colName)
        If (colIdx < 0) Then
            'header is not available
            Return False
        End If
        indicesCalculated.Add(colIdx)
        ' The slot starts as "" so a column with no cells shows blank, and each row that has the
        ' cell overwrites it, so the last such row wins.
        calcValues(colIdx) = ""
        Dim row As ArrayList
        For Each row In rows
            'Data
            If (row.Count() > colIdx) Then
                calcValues(colIdx) = row(colIdx)
            End If
        Next
        Return True
    End Function
End Class
