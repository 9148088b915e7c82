Imports System.Reflection

''' <summary>
''' What the pages take from the library: snippets, CSS classes, version labels and constants.
''' </summary>
Public Class RecursosTests

    <Fact>
    Sub Snippets_SQL_y_JS_por_ambito()
        Assert.Equal(cSnippetSQL.SnippetFunctions & cSnippetSQL.SnippetUser, cSnippetSQL.GetSnippetScope(False, True, False))
        Assert.Equal(cSnippetSQL.SnippetFunctions & cSnippetSQL.SnippetUser & cSnippetSQL.SnippetConstants, cSnippetSQL.GetSnippetScope(True, False, False))
        Assert.Equal(cSnippetSQL.SnippetFunctions & cSnippetSQL.SnippetUser & cSnippetSQL.SnippetConstants & cSnippetSQL.SnippetFunctionsPLAN, cSnippetSQL.GetSnippetScope(True, False, True))
        Assert.Equal(cSnippetJS.SnippetFunctions & cSnippetJS.SnippetUser, cSnippetJS.GetSnippetScope(False, True, False))
        Assert.Equal(cSnippetJS.SnippetFunctions & cSnippetJS.SnippetUser & cSnippetJS.SnippetFunctionsPLAN, cSnippetJS.GetSnippetScope(False, False, True))
        Assert.Equal(cSnippetJS.SnippetFunctions & cSnippetJS.SnippetUser & cSnippetJS.SnippetConstants & cSnippetJS.SnippetFunctionsPLAN, cSnippetJS.GetSnippetScope(True, False, True))
    End Sub

    ''' <summary>
    ''' The editor reads "snippet name" header lines, each followed by one tab-indented body line;
    ''' "#" lines are comments.
    ''' </summary>
    <Fact>
    Sub Snippets_y_plantillas_son_cabecera_y_cuerpo()
        For Each Texto In {cSnippetSQL.GetSnippetScope(True, True, True), cSnippetJS.GetSnippetScope(True, True, True),
                           cSnippetSQL.SnippetFormat.Replace("[%PLANCAMPO%]", "NOMBRE").Replace("[%PLANTITULO%]", "Nombre"),
                           cSnippetJS.SnippetFormat.Replace("[%PLANCAMPO%]", "NOMBRE").Replace("[%PLANTITULO%]", "Nombre"),
                           cSnippet.SnippetForm.Replace("[%PLANFORM%]", "CLIENTES")}
            Assert.EndsWith(vbCrLf, Texto)
            Dim Lineas = Texto.Substring(0, Texto.Length - 2).Split(vbCrLf).Where(Function(l) Not l.StartsWith("#")).ToArray()
            Assert.Equal(0, Lineas.Length Mod 2)
            For i As Integer = 0 To Lineas.Length - 1 Step 2
                Assert.StartsWith("snippet PLAN.", Lineas(i))
                Assert.StartsWith(vbTab, Lineas(i + 1))
            Next
            Assert.DoesNotContain("[%PLAN", Texto)
        Next
        Assert.Equal("# FORM CLIENTES " & vbCrLf & "snippet PLAN.FORM.CLIENTES" & vbCrLf & vbTab & "'CLIENTES'" & vbCrLf, cSnippet.SnippetForm.Replace("[%PLANFORM%]", "CLIENTES"))
    End Sub

    <Fact>
    Sub UtilTextbox_segun_estado_y_nivel_de_error()
        Assert.Equal(" form-control PWTextBox  PWTextBoxObligatorio ", cAppCSS.UtilTextbox(True, False, False, False))
        Assert.Equal(" PWTextBox_mark  PWTextBoxConError  PWTextBoxDisabled_mark ", cAppCSS.UtilTextbox(True, True, True, True))
        Assert.Equal(" form-control PWTextBox  PWTextBoxDisabled ", cAppCSS.UtilTextbox(False, False, True, False, 1))
        Assert.Equal(" form-control PWTextBox PWTextBoxConError1 PWTextBoxDisabled ", cAppCSS.UtilTextbox(False, True, True, False, 1))
        Assert.Equal(" form-control PWTextBox PWTextBoxConError2", cAppCSS.UtilTextbox(False, True, False, False, 2))
        Assert.Equal(" form-control PWTextBox PWTextBoxConError3", cAppCSS.UtilTextbox(False, True, False, False, 3))
        Assert.Equal(" form-control PWTextBox ", cAppCSS.UtilTextbox(False, True, False, False, -1))
        Assert.Equal(" form-control PWTextBox  PWTextBoxConError ", cAppCSS.UtilTextbox(False, True, False, False, 0))
    End Sub

    <Fact>
    Sub AddClass_y_RemoveClass_por_nombre_completo()
        Assert.Equal("PWTextBox_mark PWTextBoxObligatorio", cAppCSS.RemoveClass(" PWTextBox PWTextBox_mark PWTextBoxObligatorio ", "PWTextBox"))
        Assert.Equal("form-control  PWTextBox", cAppCSS.RemoveClass(" form-control  PWTextBox ", "PWText"))
        Assert.Equal("PWTableRow active", cAppCSS.AddClass(cAppCSS.TableRow, cAppCSS.TableRowSelected))
        Assert.Equal("PWTableRow active", cAppCSS.AddClass("PWTableRow active", " active "))
        Assert.Equal("PWTableRow_x PWTableRow", cAppCSS.AddClass("PWTableRow_x", cAppCSS.TableRow))
    End Sub

    <Fact>
    Sub Version_de_metadatos_sigue_a_ULTIMAVERSION()
        Assert.Equal(cUpd.ULTIMAVERSION.ToString(), cAppVersionInfo.MDVersion)
        Assert.Equal(cAppVersionInfo.JSVersion, cAppVersionInfo.FechaCreacionVersion.Replace(".", ""))
        Assert.Equal(cAppVersionInfo.FechaCreacionVersion, cAppVersionInfo.Comentarios(0, 0))
    End Sub

    ''' <summary>
    ''' Every constant that callers read is a literal compiled into the assembly, and the Ajax error
    ''' codes stay unique.
    ''' </summary>
    <Fact>
    Sub Constantes_para_los_llamantes()
        Dim Todas = {GetType(cAppTxt), GetType(cAppRsIco), GetType(cAppUds), GetType(cAppCodeErrAjaxJs), GetType(cAppCSS)}.
            SelectMany(Function(t) t.Assembly.GetTypes().Where(Function(n) n = t OrElse n.FullName.StartsWith(t.FullName & "+"))).
            SelectMany(Function(t) t.GetFields(BindingFlags.Public Or BindingFlags.Static).Where(Function(f) f.IsLiteral)).ToArray()
        Assert.NotEmpty(Todas)
        Assert.All(Todas, Sub(f) Assert.NotNull(f.GetRawConstantValue()))
        Dim Codigos = GetType(cAppCodeErrAjaxJs).GetFields().Select(Function(f) CStr(f.GetRawConstantValue())).ToArray()
        Assert.All(Codigos, Sub(c) Assert.Matches("^AJ[0-9]{3}$", c))
        Assert.Equal(Codigos.Length, Codigos.Distinct().Count())
    End Sub

End Class
