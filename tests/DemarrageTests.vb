''' <summary>
''' Checks start-up, both in the shared instance and as a process of its own. Programme.Demarre
''' starts the instance once and keeps in AuDemarrage what Ui saw while it started, the update
''' prompt first. The first test then checks, on the forms' thread, that the next update date was
''' saved and that the lists of the window and of the Accueil dialog were filled. The second starts
''' mono with a fresh settings folder, answers the update prompt with Return, and expects the
''' process to end and the update page to be handed to the desktop's opener.
''' </summary>
Public Class DemarrageTests

    <Fact>
    Public Sub LaFenetreChargeLesListesEtProposeLaMiseAJour()
        Programme.Demarre()
        Assert.StartsWith("Vérifier la mise à jour", Programme.AuDemarrage(0))
        Ui.Run(Sub()
                   Dim e = Programme.Fenetre
                   Assert.True(e.Visible)
                   ' DateMAJ holds a yyyyMMdd number; adding 100 moves the MM part on by one, so a
                   ' value ending 0115 becomes one ending 0215, the next check a month on.
                   Assert.Equal(Format(Today, "yyyyMMdd") + 100, CInt(Global.ZENRAZO.My.MySettings.Default.DateMAJ))
                   Assert.Contains("Épinal 88160", Programme.Accueil.Commune.Items.Cast(Of String))
                   Assert.Equal(Programme.Accueil.Commune.Items.Count, e.LieuActe.Items.Count)
                   Assert.Equal("Metz 57", e.LieuDecesPere2.Items(3))
                   Assert.Equal("Anne", e.MenuPrenomA.Text)
                   Assert.Equal("Marie", e.MenuPrenomM.Text)
                   Assert.Equal("Michel", e.MenuPrenomMajM.Text)
                   Assert.Contains("MARTIN", e.TemNom4.Items.Cast(Of String))
                   Assert.Contains("voisin", e.LienTem1.Items.Cast(Of String))
                   Assert.Equal(12, Programme.Accueil.TypeActe.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub OKSurLaMiseAJourConfieLaPageAuNavigateurEtTermine()
        Dim dossier = Programme.Vierge(), exe = GetType(Ecran).Assembly.Location, trace = IO.Path.Combine(Programme.Ouverts, "ouverts.txt")
        Dim page = "http://localhost/zenrazo.php?version=" & Format(IO.File.GetLastWriteTime(exe), "yyyyMMdd")
        Dim lance = Programme.Lance(dossier)
        ' The first start of the month asks; OK is given from the keyboard, as a user does, sent to the
        ' prompt's window so that the X focus stays with the program under test.
        Diagnostics.Process.Start("xdotool", "search --sync --name ""rifier la mise"" sleep 1 key --window %1 Return").WaitForExit(60000)
        Dim fini = lance.WaitForExit(60000)
        If Not fini Then lance.Kill()
        Assert.True(fini)
        Dim fin = Now.AddSeconds(10)
        While Not (IO.File.Exists(trace) AndAlso IO.File.ReadAllLines(trace).Contains(page)) And Now < fin
            Threading.Thread.Sleep(100)
        End While
        Assert.Contains(page, IO.File.ReadAllLines(trace))
    End Sub

End Class
