Imports Npgsql

''' <summary>
''' Does the application's part: creates cbasedatos on the database in PWRESOURCES_PG, lists the
''' upgrade scripts still pending and, with "ejecutar", applies them.
''' Arguments: engine type, engine version, then optionally CFD and ejecutar.
''' </summary>
Module Program

    Sub Main(ByVal args As String())
        Dim bd As New cbasedatos(New NpgsqlConnection(Environment.GetEnvironmentVariable("PWRESOURCES_PG")), args(0), args(1))
        Dim upd As New cUpd(bd, If(args.Contains("CFD"), enum_DatamodelVersion.CFD_, enum_DatamodelVersion.CATALOGFORMULARIODESIGNER))
        Dim Mensaje As String = String.Empty
        Dim Pendientes As List(Of cScript) = upd.CheckAll(Mensaje, True)
        For Each s In Pendientes
            Console.WriteLine(s.Nombre & " | " & s.Descripcion & " | " & s.Fversion)
        Next
        If args.Contains("ejecutar") Then
            For Each s In Pendientes
                Console.WriteLine(s.Nombre & ": " & If(s.Execute(bd, Mensaje), "Ok", Mensaje))
            Next
            upd.CheckAll(Mensaje, True)
        End If
        Console.WriteLine("VERSION_BBDD_PLANWEB = " & upd.Check_VERSION_BBDD_PLANWEB())
    End Sub

End Module
