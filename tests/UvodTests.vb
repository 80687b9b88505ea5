''' <summary>
''' Opens the login window from the main menu without a prior login, then enters a wrong year, a
''' wrong password and finally the password from heslo.txt. After each validation it records the
''' error text, and after an invalid year it records the focused control. The accepted login must
''' set strRok and a zero-padded strMesiac, and must enable both input menu items that were disabled
''' before.
''' </summary>
Public Class UvodTests

    <Fact>
    Sub Prihlasenie_ChybnyRokAHeslo_PotomSpravneOdomkneVstupy()
        NaUI(Sub() NovyStart(prihlas:=False))
        Dim menu As Global.v18.Menu = Nothing
        Dim chyby As New List(Of String)
        SOdpovedami(Sub()
                        menu = Global.v18.My.MyProject.Forms.Menu
                        Assert.False(menu.ZápisToolStripMenuItem.Enabled)
                        menu.Button1.PerformClick()
                    End Sub, {}, Sub(f)
                                     Dim uvod = DirectCast(f, Global.v18.Uvod)
                                     ' Year "209" is refused first. The valid year then exposes
                                     ' the wrong password, and the password from heslo.txt clears
                                     ' both errors, giving "".
                                     uvod.TBRok.Text = "209" : uvod.TBMesiac.Text = "9" : uvod.TBHeslo.Text = "zle"
                                     uvod.ValidateChildren()
                                     chyby.Add(uvod.ErrorProvider1.GetError(uvod.TBRok))
                                     uvod.TBRok.Text = "2024"
                                     uvod.ValidateChildren()
                                     chyby.Add(uvod.ErrorProvider1.GetError(uvod.TBHeslo))
                                     uvod.TBHeslo.Text = IO.File.ReadAllText(IO.Path.Combine(Adresar, "heslo.txt")).Trim()
                                     uvod.ValidateChildren()
                                     chyby.Add(uvod.ErrorProvider1.GetError(uvod.TBRok) & uvod.ErrorProvider1.GetError(uvod.TBHeslo))
                                     ' Chybný rok nepustí ďalej, ani na Štart.
                                     uvod.TBRok.Focus() : uvod.TBRok.Text = "209"
                                     ' Moving focus validates TBRok, and the invalid year keeps
                                     ' focus there; that is why ActiveControl is TBRok.
                                     uvod.OkButon.Focus()
                                     chyby.Add(uvod.ActiveControl.Name)
                                     uvod.TBRok.Text = "2024"
                                     uvod.OkButon.PerformClick()
                                 End Sub)
        Assert.Equal({"Chybne zadaný rok !", "Chybne zadané heslo !", "", "TBRok"}, chyby)
        Assert.Equal("2024", strRok)
        ' Month "9" is stored as "09".
        Assert.Equal("09", strMesiac)
        Assert.True(menu.ZápisToolStripMenuItem.Enabled)
        Assert.True(menu.ZápisOpravaVČíselnikuJazykovToolStripMenuItem.Enabled)
    End Sub

End Class
