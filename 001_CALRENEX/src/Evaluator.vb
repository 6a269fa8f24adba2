Option Strict Off
Option Explicit On

''' <summary>
''' Evaluates a report template expression, such as the condition of
''' "&lt;!-- BEGIN REGION Qty &gt; 0 And Type = 2 --&gt;" or "**X|Eval(A + B)**", against the current
''' row of RecSet. Field names stand for their values; the operators are those of a DataColumn
''' expression (+ - * / %, = &lt;&gt; &lt; &gt; &lt;= &gt;=, And Or Not, 'text', IIF(...)).
''' </summary>
Public Class Evaluator
    Public RecSet As ADODB.Recordset

    Public Function Eval(ByVal expr As String) As Object
        Dim dt As New DataTable
        Dim row As DataRow
        Dim fld As ADODB.Field

        For Each fld In RecSet.Fields
            dt.Columns.Add(fld.Name, If(IsDBNull(fld.Value) OrElse fld.Value Is Nothing, GetType(Double), fld.Value.GetType()))
        Next fld
        row = dt.NewRow()
        For Each fld In RecSet.Fields
            row(fld.Name) = If(fld.Value Is Nothing, DBNull.Value, fld.Value)
        Next fld
        dt.Rows.Add(row)
        dt.Columns.Add("Eval$Result", GetType(Object), expr)
        Eval = row("Eval$Result")
    End Function
End Class
