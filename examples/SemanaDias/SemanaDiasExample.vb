' Example: takes the system database from the configuration, inserts a day into SemanaDias and
' lists the live days.
'   mono SemanaDias.exe [number] [English name] [Spanish name]

Imports System.Configuration
Imports LORVAVEX.MINETRA.CoreFoundation.eBOOK.DataLayer.InternalBooks
Imports LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.InternalBooks
Imports LORVAVEX.PROCNASA

Module SemanaDiasExample

    ''' <summary>
    ''' Reads up to three optional arguments, inserts one row built from them and prints every row
    ''' GetEntityObjects returns; with no arguments it inserts day 1, Monday/Lunes.
    ''' </summary>
    Sub Main(ByVal args() As String)
        ' ConnectionStrings returns Nothing when the "System" entry is missing, so such a config
        ' fails here with a NullReferenceException.
        [GLOBAL].CONFIG = New [GLOBAL].CLS_Config With {.SystemConnectionString = ConfigurationManager.ConnectionStrings("System").ConnectionString}

        Dim number As Integer = If(args.Length > 0, CInt(args(0)), 1)
        Dim nameEN As String = If(args.Length > 1, args(1), "Monday")
        Dim nameES As String = If(args.Length > 2, args(2), "Lunes")
        Dim dal As New CLS_SemanaDiasDAL()
        ' Each short name is the first three characters, or the whole name when it is shorter:
        ' "Monday" gives "Mon", while "Mi" stays "Mi".
        Dim id As Integer = dal.Insert(New CLS_SemanaDiasInfo With {
            .DiaNumeroEN = number, .DiaNombreCortoEN = nameEN.Substring(0, Math.Min(3, nameEN.Length)), .DiaNombreEN = nameEN,
            .DiaNumeroES = number, .DiaNombreCortoES = nameES.Substring(0, Math.Min(3, nameES.Length)), .DiaNombreES = nameES})
        Console.WriteLine("Insertado con NUM_DOC {0}", id)

        For Each day As CLS_SemanaDiasInfo In dal.GetEntityObjects()
            Console.WriteLine("{0,5}  {1}  {2,-10} {3,-10} {4}  {5,-10} {6}", day.Id, day.DiaNumeroEN, day.DiaNombreCortoEN, day.DiaNombreEN, day.DiaNumeroES, day.DiaNombreCortoES, day.DiaNombreES)
        Next
    End Sub

End Module
