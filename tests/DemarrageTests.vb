Public Class DemarrageTests

    <Fact>
    Public Sub LaFenetreChargeLesListesEtProposeLaMiseAJour()
        Programme.Demarre()
        Assert.StartsWith("Vérifier la mise à jour", Programme.AuDemarrage(0))
        Ui.Run(Sub()
                   Dim e = Programme.Fenetre
                   Assert.True(e.Visible)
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

End Class
