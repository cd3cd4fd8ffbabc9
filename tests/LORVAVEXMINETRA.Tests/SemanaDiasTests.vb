Imports LORVAVEX.MINETRA.CoreFoundation.eBOOK.DataLayer.InternalBooks
Imports LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.InternalBooks
Imports LORVAVEX.PROCNASA

''' <summary>
''' Each test starts from an empty SemanaDias table through DestroyAll, which removes rows outright,
''' soft-deleted ones included.
''' </summary>
<TestFixture>
Public Class SemanaDiasTests

    Private Dal As CLS_SemanaDiasDAL

    ' No global config: the caller sets ConnectionString, as the DAL's constructor asks.
    <SetUp>
    Public Sub SetUp()
        ' Clearing the global config makes every test depend on the ConnectionString set below,
        ' except the one that sets the config itself.
        [GLOBAL].CONFIG = Nothing
        Dal = New CLS_SemanaDiasDAL With {.ConnectionString = Db.SystemConnectionString}
        Dal.DestroyAll()
    End Sub

    ''' <summary>
    ''' Short names are the first three letters of each full name, so "Lunes" gives "Lun". Names
    ''' must therefore have at least three characters. The same Number fills both the EN and the ES
    ''' day number.
    ''' </summary>
    Private Function NewDay(ByVal Number As Integer, ByVal NameEN As String, ByVal NameES As String) As CLS_SemanaDiasInfo
        Return New CLS_SemanaDiasInfo With {.DiaNumeroEN = Number, .DiaNombreCortoEN = NameEN.Substring(0, 3), .DiaNombreEN = NameEN,
                                           .DiaNumeroES = Number, .DiaNombreCortoES = NameES.Substring(0, 3), .DiaNombreES = NameES}
    End Function

    <Test>
    Public Sub InsertedDaysAreListed()
        Dim id As Integer = Dal.Insert(NewDay(1, "Monday", "Lunes"))
        ' The apostrophe in "O'Neil" checks that values reach the SQL without breaking the query.
        Dal.Insert(NewDay(2, "O'Neil", "Martes"))

        ' The rows are expected back in insertion order, and the first Id must equal the value
        ' Insert returned.
        Dim days As List(Of CLS_SemanaDiasInfo) = Dal.GetEntityObjects()
        Assert.AreEqual({"Monday", "O'Neil"}, days.Select(Function(d) d.DiaNombreEN).ToArray())
        Assert.AreEqual(id, days(0).Id)
        Assert.AreEqual("Lun", days(0).DiaNombreCortoES)
        Assert.AreEqual(2, Dal.GetSimpleDatatable().Rows.Count)
    End Sub

    <Test>
    Public Sub GlobalConfigIsTheDefaultConnection()
        [GLOBAL].CONFIG = New [GLOBAL].CLS_Config With {.SystemConnectionString = Db.SystemConnectionString}
        ' Built without a ConnectionString, so the DAL falls back to the global config set just
        ' above.
        Dim dal As New CLS_SemanaDiasDAL()
        dal.Insert(NewDay(1, "Monday", "Lunes"))
        Assert.AreEqual(1, dal.GetEntityObjects().Count)
    End Sub

    <Test>
    Public Sub FindByEachKindOfFieldFindsTheRow()
        Dal.Insert(NewDay(1, "Monday", "Lunes"))
        Dim id As Integer = Dal.Insert(NewDay(2, "O'Neil", "Martes"))

        ' Each lookup sets one kind of field: Id, number, full name, or short name with number.
        ' All other fields stay zero or empty.
        Assert.AreEqual("O'Neil", Dal.FindBy(New CLS_SemanaDiasInfo With {.Id = id}).Single().DiaNombreEN)
        Assert.AreEqual(id, Dal.FindBy(New CLS_SemanaDiasInfo With {.DiaNumeroES = 2}).Single().Id)
        Assert.AreEqual(id, Dal.FindBy(New CLS_SemanaDiasInfo With {.DiaNombreEN = "O'Neil"}).Single().Id)
        Assert.AreEqual(id, Dal.FindBy(New CLS_SemanaDiasInfo With {.DiaNombreCortoES = "Mar", .DiaNumeroEN = 2}).Single().Id)
        Assert.AreEqual(id, Dal.GetEntityObject(Dal.GetSimpleDatatableBy(New CLS_SemanaDiasInfo With {.Id = id}).Rows(0)).Id)
        ' Zero and empty fields add no condition; a field that matches nothing gives an empty list.
        Assert.AreEqual(2, Dal.FindBy(New CLS_SemanaDiasInfo With {.DiaNombreEN = "", .DiaNumeroEN = 0}).Count)
        Assert.IsEmpty(Dal.FindBy(New CLS_SemanaDiasInfo With {.DiaNombreES = "Domingo"}))
    End Sub

    <Test>
    Public Sub UpdateChangesTheRow()
        Dim day As CLS_SemanaDiasInfo = NewDay(1, "Monday", "Lunes")
        day.Id = Dal.Insert(day)
        ' The apostrophe checks quoting again, this time in an UPDATE.
        day.DiaNombreES = "Lunes'"

        ' Update returns the number of rows changed.
        Assert.AreEqual(1, Dal.Update(day))
        Assert.AreEqual("Lunes'", Dal.FindBy(New CLS_SemanaDiasInfo With {.Id = day.Id}).Single().DiaNombreES)
    End Sub

    ''' <summary>
    ''' Delete soft-deletes: the row stays in the table but is hidden from reads, and a second
    ''' Delete on it changes nothing. Delete with the negated Id brings it back, so both rows are
    ''' listed again.
    ''' </summary>
    <Test>
    Public Sub DeleteHidesTheRowAndTheNegatedIdRestoresIt()
        Dim id As Integer = Dal.Insert(NewDay(1, "Monday", "Lunes"))
        Dal.Insert(NewDay(2, "Tuesday", "Martes"))

        Assert.AreEqual(1, Dal.Delete(id))
        Assert.IsEmpty(Dal.FindBy(New CLS_SemanaDiasInfo With {.DiaNombreEN = "Monday"}))
        Assert.AreEqual(0, Dal.Delete(id))
        Assert.AreEqual(1, Dal.Delete(-id))
        Assert.AreEqual(2, Dal.GetEntityObjects().Count)
    End Sub

    <Test>
    Public Sub DeleteAllHidesEveryLiveRowOnce()
        Dal.Insert(NewDay(1, "Monday", "Lunes"))
        Dal.Insert(NewDay(2, "Tuesday", "Martes"))

        Assert.AreEqual(2, Dal.DeleteAll())
        Assert.IsEmpty(Dal.GetEntityObjects())
        Assert.AreEqual(0, Dal.DeleteAll())
        Assert.IsEmpty(Dal.GetEntityObjects())
    End Sub

    ''' <summary>
    ''' Destroy removes a live row for a positive Id but skips a soft-deleted one. The negated Id is
    ''' what removes the soft-deleted row.
    ''' </summary>
    <Test>
    Public Sub DestroyRemovesRowsButAPositiveIdLeavesASoftDeletedOne()
        Dim id As Integer = Dal.Insert(NewDay(1, "Monday", "Lunes"))
        Dim deleted As Integer = Dal.Insert(NewDay(2, "Tuesday", "Martes"))
        Dal.Insert(NewDay(3, "Wednesday", "Miercoles"))
        Dal.Delete(deleted)

        Assert.AreEqual(1, Dal.Destroy(id))
        Assert.AreEqual(0, Dal.Destroy(deleted))
        ' Monday is destroyed and the destroy on soft-deleted Tuesday fails, so Tuesday and
        ' Wednesday remain in the table.
        Assert.AreEqual(2, Db.Count("SemanaDias"))
        Assert.AreEqual(1, Dal.Destroy(-deleted))
        Dal.DestroyAll()
        Assert.AreEqual(0, Db.Count("SemanaDias"))
    End Sub

    <Test>
    Public Sub MissingObjInfoOrRowGivesTheDalsOwnError()
        Dim ex As Exception = Assert.Throws(Of Exception)(Sub() Dal.FindBy(Nothing))
        Assert.AreEqual("Error en CLS_SemanaDiasDAL.FindBy: Error en CLS_SemanaDiasDAL.GetSimpleDatatableBy: Sin datos en la entidad SemanaDiasInfo", ex.Message)
        ex = Assert.Throws(Of Exception)(Sub() Dal.GetEntityObject(Nothing))
        Assert.AreEqual("Error en CLS_SemanaDiasDAL.GetEntityObject: Sin datos en DataRow", ex.Message)
    End Sub

End Class
