''' <summary>
''' Checks program startup: that the database tables and views exist and the main form opens on the
''' inventory list, and that a run against an unreachable server reports it and exits with code 0.
''' The second test drives a separate process through xdotool.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Pierwszy_start_tworzy_tabele_i_widoki_i_otwiera_liste_inwentaryzacji()
        Dim obiekty = Tabela("name", "sys.objects", "type in (N'U', N'V')").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToList
        For Each nazwa In {"INW", "INWC", "INWE", "INWGS", "INWGS1", "INWI", "INWK", "INWM", "INWO", "INWS", "INWW", "INWW2", "View_INWE", "View_INWO", "View_INWS", "View_Kontrolny", "View_Kontrolny1"}
            Assert.Contains(nazwa, obiekty)
        Next
        Assert.Equal("Lista inwentaryzacji", Zakladka_Startowa)
        Assert.True(UI(Function() Form1.Visible))
    End Sub

    Private Shared Function Xdotool(ByVal argumenty As String) As String
        ' timeout caps each xdotool call at 30 seconds, so a window that never appears cannot hang
        ' the test.
        Using p = Process.Start(New ProcessStartInfo("timeout", "30 xdotool " & argumenty) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim wynik = p.StandardOutput.ReadToEnd
            p.WaitForExit()
            Return wynik.Trim
        End Using
    End Function

    <Fact>
    Public Sub Bez_serwera_program_mowi_o_tym_i_konczy_sie()
        UI(Sub() Form1.Refresh())
        Dim dom = Path.Combine(Katalog, "dom")
        Dim rejestr = Path.Combine(dom, ".mono", "registry", "CurrentUser", "software", "jk_biblioteka_3_5")
        Directory.CreateDirectory(rejestr)
        ' Mono keeps its registry under HOME/.mono/registry, so this file points the child process
        ' at port 1 on localhost.
        File.WriteAllText(Path.Combine(rejestr, "values.xml"), "<values><value name=""Serwer"" type=""string"">127.0.0.1,1</value></values>")
        Dim start As New ProcessStartInfo("mono", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BelroVio.exe")) With {.UseShellExecute = False}
        start.EnvironmentVariables("HOME") = dom
        Using program = Process.Start(start)
            ' --sync waits for a window whose title names that server; a non-empty window id means
            ' it appeared.
            Assert.NotEqual("", Xdotool("search --sync --name ""serwerem SQL 127.0.0.1,1"""))
            Xdotool("search --name ""^OK$"" mousemove --window %1 5 5 click 1")
            Dim koniec = program.WaitForExit(30000)
            If Not koniec Then program.Kill()
            Assert.True(koniec)
            Assert.Equal(0, program.ExitCode)
        End Using
    End Sub
End Class
