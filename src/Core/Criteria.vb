Namespace Cylaza.Sysatro.CAS.Core
    ' The conditions of a query: field, operator, value, and the conjunction that joins the next one.
    Public Class Criteria
        Private ReadOnly _conditions As New List(Of Object())

        Public Sub Clear()
            _conditions.Clear()
        End Sub

        Public Sub Add(ByVal field As String, ByVal comparison As String, ByVal value As Object, ByVal conjunction As String)
            _conditions.Add(New Object() {field, comparison, value, conjunction})
        End Sub

        ' The conditions as SQL (TRUE when there are none); their values are added to values
        ' and named by their place there.
        Friend Function ToSql(ByVal values As List(Of Object)) As String
            If _conditions.Count = 0 Then Return "TRUE"
            Dim sql As New System.Text.StringBuilder
            For index As Integer = 0 To _conditions.Count - 1
                Dim condition() As Object = _conditions(index)
                If index > 0 Then
                    Dim conjunction As String = CStr(_conditions(index - 1)(3)).Trim()
                    sql.Append(" ").Append(If(conjunction = "", "AND", conjunction)).Append(" ")
                End If
                values.Add(condition(2))
                sql.Append(condition(0)).Append(" ").Append(condition(1)).Append(" @p").Append(values.Count - 1)
            Next
            Return sql.ToString()
        End Function
    End Class
End Namespace
