Imports LORVAVEX.PROCNASA.DataAccess

Namespace Global.LORVAVEX.MINETRA.CoreFoundation.Common.DataLayer

    ''' <summary>
    ''' Writes rows of a book (a table whose key is the auto number NUM_DOC). Values are sent as
    ''' parameters of their field type.
    ''' </summary>
    Public Module Functions

        ''' <summary>
        ''' Inserts one row and returns its new NUM_DOC.
        ''' </summary>
        Public Function InsertinBook(ByVal Book As String, ByVal Values As List(Of CLS_FieldValues), ByVal ConnectionString As String) As Integer
            Dim parameters As Dictionary(Of String, Object) = GetParameters(Values)
            Dim strQuery As String = String.Format("INSERT INTO {0} ({1}) VALUES ({2}); SELECT LAST_INSERT_ID();", Book,
                                                   String.Join(", ", Values.Select(Function(v) v.FieldName)),
                                                   String.Join(", ", parameters.Keys))
            Return CInt(SqlHelper.ExecuteScalar(strQuery, ConnectionString, parameters))
        End Function

        ''' <summary>
        ''' Updates the row whose NUM_DOC is Id and returns the number of rows affected.
        ''' </summary>
        Public Function UpdateinBook(ByVal Book As String, ByVal Values As List(Of CLS_FieldValues), ByVal ConnectionString As String, ByVal Id As Integer) As Integer
            Dim parameters As Dictionary(Of String, Object) = GetParameters(Values)
            Dim strQuery As String = String.Format("UPDATE {0} SET {1} WHERE NUM_DOC = @Id", Book,
                                                   String.Join(", ", Values.Select(Function(v, i) String.Format("{0} = @p{1}", v.FieldName, i))))
            parameters.Add("@Id", Id)
            Return SqlHelper.ExecuteNonQuery(strQuery, ConnectionString, parameters)
        End Function

        Private Function GetParameters(ByVal Values As List(Of CLS_FieldValues)) As Dictionary(Of String, Object)
            Dim parameters As New Dictionary(Of String, Object)
            For i As Integer = 0 To Values.Count - 1
                Dim field As CLS_FieldValues = Values(i)
                If field.Type = FieldType.Numero Then
                    parameters.Add("@p" & i, If(String.IsNullOrEmpty(field.Value), CObj(DBNull.Value), CDec(field.Value)))
                Else
                    parameters.Add("@p" & i, If(field.Value, ""))
                End If
            Next
            Return parameters
        End Function

    End Module

End Namespace
