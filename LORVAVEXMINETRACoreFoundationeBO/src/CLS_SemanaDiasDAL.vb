' Reads and writes rows of the SemanaDias table, where each row holds a day of the week's number,
' short name and full name in both English and Spanish, keyed by NUM_DOC. Reads build a SELECT
' whose WHERE clause adds one condition per filled-in field of a CLS_SemanaDiasInfo, and then map
' each returned DataRow back to that entity. Inserts and updates send the same column/value list
' to shared book helpers. Delete and DeleteAll only negate NUM_DOC, and every read filters on
' NUM_DOC > 0, so such rows drop out of results until Destroy or DestroyAll removes them.
Imports System.Data
Imports System.Collections.Generic
Imports LORVAVEX.MINETRA.CoreFoundation.Common.DataLayer
Imports LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.InternalBooks
Imports LORVAVEX.PROCNASA.DataAccess

Public Class CLS_SemanaDiasDAL
    Public Const BookName As String = "SemanaDias"
    Public Const BookNameDet As String = "SemanaDiasDet"
    ''' <summary>
    ''' Stays unset when the global configuration is missing or empty, so callers must assign it
    ''' before any query runs.
    ''' </summary>
    Property ConnectionString As String

    Sub New()

        If (PROCNASA.GLOBAL.CONFIG IsNot Nothing AndAlso Not String.IsNullOrEmpty(PROCNASA.GLOBAL.CONFIG.SystemConnectionString)) Then

            ConnectionString = PROCNASA.GLOBAL.CONFIG.SystemConnectionString

        End If

    End Sub

    ''' <summary>
    ''' Shared by Insert and Update; NUM_DOC is left out, so the key is never written through this
    ''' list and Update passes it separately.
    ''' </summary>
    Private Function GetListValues(ByVal ObjInfo As CLS_SemanaDiasInfo) As List(Of CLS_FieldValues)
        Return New List(Of CLS_FieldValues) From {
            New CLS_FieldValues("DIA_NUMERO_EN", CStr(ObjInfo.DiaNumeroEN), ModEnums.FieldType.Numero),
            New CLS_FieldValues("DIA_NOMBRE_CORTO_EN", ObjInfo.DiaNombreCortoEN, ModEnums.FieldType.Texto),
            New CLS_FieldValues("DIA_NOMBRE_EN", ObjInfo.DiaNombreEN, ModEnums.FieldType.Texto),
            New CLS_FieldValues("DIA_NUMERO_ES", CStr(ObjInfo.DiaNumeroES), ModEnums.FieldType.Numero),
            New CLS_FieldValues("DIA_NOMBRE_CORTO_ES", ObjInfo.DiaNombreCortoES, ModEnums.FieldType.Texto),
            New CLS_FieldValues("DIA_NOMBRE_ES", ObjInfo.DiaNombreES, ModEnums.FieldType.Texto)
        }
    End Function

    Public Function GetSimpleDatatableBy(ByVal ObjInfo As CLS_SemanaDiasInfo) As DataTable

        Try

            If (ObjInfo Is Nothing) Then Throw New Exception("Sin datos en la entidad SemanaDiasInfo")

            ' The base condition hides rows that Delete has negated, and it lets every later
            ' filter start with AND.
            Dim strCondition As String = String.Format("WHERE {0} > 0 ", "NUM_DOC")

            ' A zero number or an empty string means no filter on that field, so a value of 0 can
            ' never be searched for. For example, Id 3 and DiaNombreES "Lunes" give "WHERE NUM_DOC
            ' > 0 AND NUM_DOC = 3 AND DIA_NOMBRE_ES = 'Lunes' ". Text values have their single
            ' quotes doubled before they are embedded.
            If (ObjInfo.Id > 0) Then strCondition &= String.Format("AND {0} = {1} ", "NUM_DOC", ObjInfo.Id)

            If (ObjInfo.DiaNumeroEN > 0) Then strCondition &= String.Format("AND {0} = {1} ", "DIA_NUMERO_EN", ObjInfo.DiaNumeroEN)
            If (Not String.IsNullOrEmpty(ObjInfo.DiaNombreCortoEN)) Then strCondition &= String.Format("AND {0} = '{1}' ", "DIA_NOMBRE_CORTO_EN", ObjInfo.DiaNombreCortoEN.Replace("'", "''"))
            If (Not String.IsNullOrEmpty(ObjInfo.DiaNombreEN)) Then strCondition &= String.Format("AND {0} = '{1}' ", "DIA_NOMBRE_EN", ObjInfo.DiaNombreEN.Replace("'", "''"))
            If (ObjInfo.DiaNumeroES > 0) Then strCondition &= String.Format("AND {0} = {1} ", "DIA_NUMERO_ES", ObjInfo.DiaNumeroES)
            If (Not String.IsNullOrEmpty(ObjInfo.DiaNombreCortoES)) Then strCondition &= String.Format("AND {0} = '{1}' ", "DIA_NOMBRE_CORTO_ES", ObjInfo.DiaNombreCortoES.Replace("'", "''"))
            If (Not String.IsNullOrEmpty(ObjInfo.DiaNombreES)) Then strCondition &= String.Format("AND {0} = '{1}' ", "DIA_NOMBRE_ES", ObjInfo.DiaNombreES.Replace("'", "''"))

            Dim strQuery = String.Format("SELECT {0}, {1}, ", "NUM_DOC", "DIA_NUMERO_EN") &
                           String.Format("{0}, {1}, ", "DIA_NOMBRE_CORTO_EN", "DIA_NOMBRE_EN") &
                           String.Format("{0}, {1}, ", "DIA_NUMERO_ES", "DIA_NOMBRE_CORTO_ES") &
                           String.Format("{0} FROM {1} {2}", "DIA_NOMBRE_ES", BookName, strCondition)

            Return SqlHelper.ExecuteDatatable(strQuery, ConnectionString)

        Catch ex As Exception
            ' Only the inner message is kept, so the caller gets neither the original exception
            ' type nor its stack.
            Throw New Exception(String.Format("Error en CLS_SemanaDiasDAL.GetSimpleDatatableBy: {0}", ex.Message))
        End Try

    End Function

    Public Function GetSimpleDatatable() As DataTable

        Try

            ' Passes an entity with Id 0 and its other members at their defaults, so when those
            ' are zero or empty only the NUM_DOC > 0 condition applies.
            Return GetSimpleDatatableBy(New CLS_SemanaDiasInfo With {.Id = 0})

        Catch ex As Exception
            Throw New Exception(String.Format("Error en CLS_SemanaDiasDAL.GetSimpleDatatable: {0}", ex.Message))
        End Try

    End Function

    Public Function GetEntityObject(ByVal Row As DataRow) As CLS_SemanaDiasInfo

        Dim ObjInfo As CLS_SemanaDiasInfo

        Try

            If (Row Is Nothing) Then Throw New Exception("Sin datos en DataRow")

            ' NUM_DOC is read as text first so that an empty value maps to Id 0. The other columns
            ' are converted directly, so a value that cannot be converted raises an error, which
            ' is wrapped below.
            Dim strValueEvaluation As String = CStr(Row.Item("NUM_DOC"))

            ObjInfo = New CLS_SemanaDiasInfo With
                {
                    .Id = CInt(IIf(String.IsNullOrEmpty(strValueEvaluation), 0, strValueEvaluation)),
                    .DiaNumeroEN = CInt(Row.Item("DIA_NUMERO_EN")),
                    .DiaNombreCortoEN = CStr(Row.Item("DIA_NOMBRE_CORTO_EN")),
                    .DiaNombreEN = CStr(Row.Item("DIA_NOMBRE_EN")),
                    .DiaNumeroES = CInt(Row.Item("DIA_NUMERO_ES")),
                    .DiaNombreCortoES = CStr(Row.Item("DIA_NOMBRE_CORTO_ES")),
                    .DiaNombreES = CStr(Row.Item("DIA_NOMBRE_ES"))
                }

        Catch ex As Exception
            Throw New Exception(String.Format("Error en CLS_SemanaDiasDAL.GetEntityObject: {0}", ex.Message))
        End Try

        ' This line is reached only after the assignment succeeds, because the catch always
        ' rethrows.
        Return ObjInfo

    End Function

    Public Function FindBy(ByVal ObjInfo As CLS_SemanaDiasInfo) As List(Of CLS_SemanaDiasInfo)

        Try

            Dim table As DataTable = GetSimpleDatatableBy(ObjInfo)
            Dim objList As List(Of CLS_SemanaDiasInfo) = New List(Of CLS_SemanaDiasInfo)
            ' When there are no matching rows, the method returns an empty list, not Nothing.
            If (table IsNot Nothing AndAlso table.Rows.Count > 0) Then

                For Each row As DataRow In table.Rows

                    objList.Add(GetEntityObject(row))

                Next

            End If

            Return objList

        Catch ex As Exception
            Throw New Exception(String.Format("Error en CLS_SemanaDiasDAL.FindBy: {0}", ex.Message))
        End Try

    End Function

    Public Function GetEntityObjects() As List(Of CLS_SemanaDiasInfo)

        Try

            Return FindBy(New CLS_SemanaDiasInfo With {.Id = 0})

        Catch ex As Exception
            Throw New Exception(String.Format("Error en CLS_SemanaDiasDAL.GetEntityObjects: {0}", ex.Message))
        End Try

    End Function

    Public Function Insert(ByVal ObjInfo As CLS_SemanaDiasInfo) As Integer

        Try

            ' Returns whatever InsertinBook returns for the new row.
            Return Functions.InsertinBook(BookName, GetListValues(ObjInfo), ConnectionString)

        Catch ex As Exception
            Throw New Exception(String.Format("Error en CLS_SemanaDiasDAL.Insert: {0}", ex.Message))
        End Try

    End Function

    Public Function Update(ByVal ObjInfo As CLS_SemanaDiasInfo) As Integer

        Try

            ' The row to change is chosen by ObjInfo.Id, and all six day columns are overwritten.
            Return Functions.UpdateinBook(BookName, GetListValues(ObjInfo), ConnectionString, ObjInfo.Id)

        Catch ex As Exception
            Throw New Exception(String.Format("Error en CLS_SemanaDiasDAL.Update: {0}", ex.Message))
        End Try

    End Function

    Public Function Delete(ByVal Id As Integer) As Integer

        Try

            ' Soft delete: for example, Id 7 becomes -7, which fails NUM_DOC > 0 and disappears
            ' from reads. A second call with 7 matches no row.
            Return SqlHelper.ExecuteNonQuery(String.Format("UPDATE {0} SET {1} = {1} * (-1) WHERE {1} = {2}", BookName, "NUM_DOC", Id), ConnectionString)

        Catch ex As Exception
            Throw New Exception(String.Format("Error en CLS_SemanaDiasDAL.Delete: {0}", ex.Message))
        End Try

    End Function

    Public Function DeleteAll() As Integer

        Try

            ' Only positive keys are negated, so rows that were already deleted are not flipped
            ' back to positive.
            Return SqlHelper.ExecuteNonQuery(String.Format("UPDATE {0} SET {1} = {1} * (-1) WHERE {1} > 0", BookName, "NUM_DOC"), ConnectionString)

        Catch ex As Exception
            Throw New Exception(String.Format("Error en CLS_SemanaDiasDAL.DeleteAll: {0}", ex.Message))
        End Try

    End Function

    Public Function Destroy(ByVal Id As Integer) As Integer

        Try

            ' Physical delete by exact key. Passing a negated key, such as -7, removes a row that
            ' Delete already hid.
            Return SqlHelper.ExecuteNonQuery(String.Format("DELETE FROM {0} WHERE {1} = {2}", BookName, "NUM_DOC", Id), ConnectionString)

        Catch ex As Exception
            Throw New Exception(String.Format("Error en CLS_SemanaDiasDAL.Destroy: {0}", ex.Message))
        End Try

    End Function

    Public Function DestroyAll() As Integer

        Try

            ' Removes every row, including the ones hidden by Delete.
            Return SqlHelper.ExecuteNonQuery(String.Format("TRUNCATE TABLE {0}", BookName), ConnectionString)

        Catch ex As Exception
            Throw New Exception(String.Format("Error en CLS_SemanaDiasDAL.DestroyAll: {0}", ex.Message))
        End Try

    End Function

End Class
