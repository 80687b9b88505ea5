''' <summary>
''' Runs the program's start, loading and writing inside NaUI against the dbf tables, and checks
''' what the datasets then hold. The start test checks table order, the relation, the key and row
''' counts. The write test inserts three rows through the adapter, then updates and deletes with
''' positional ? parameters. After reloading, it checks the stored values and the sums per kraj.
''' </summary>
Public Class DataTests

    <Fact>
    Sub Start_NacitaSedemTabuliekARelaciu()
        NaUI(Sub() NovyStart())
        ' The tables must appear in exactly this order, since Assert.Equal compares the two
        ' sequences item by item.
        Assert.Equal({"sv18_01B", "sv18_01A", "JAZMZN", "register", "icrkoko", "zriadz", "forma"},
                     ds_01ABJ.Tables.Cast(Of DataTable).Select(Function(t) t.TableName))
        Assert.Equal("01A_REG", ds_01ABJ.Relations(0).RelationName)
        Assert.Equal({"KODSKO"}, ds_01ABJ.Tables("sv18_01A").PrimaryKey.Select(Function(c) c.ColumnName))
        Assert.Equal(10, ds_01ABJ.Tables("register").Rows.Count)
        Assert.Equal(7, dvNew_reg_dot.Count)
        Assert.Equal("DE  - nemecký jazyk", ds_01ABJ.Tables("JAZMZN").Select("KOD_POLOZ='DE'")(0)("citaj"))
    End Sub

    ''' <summary>INSERT cez Update s OleDbCommandBuilder, UPDATE a DELETE s ?, ako ich posielajú formuláre, a súčty pos_kur.</summary>
    <Fact>
    Sub Zapis_Oprava_Vymaz_Zoskupenie()
        NaUI(Sub()
                 NovyStart()
                 con_01ab.ConnectionString = con.ConnectionString
                 Global.v18.My.MyProject.Forms.VyberKodsko_z.TBkodsko.Text = "017050001"
                 iniDS_01A()
                 ' Each entry gives KODSKO, ICRKOKO and P0116_02 of one new row; only 017050001
                 ' and 017050003 are left after the update and delete below.
                 For Each s In {"017050001,101,5", "017050003,207,7", "017050005,802,11"}
                     Dim p = s.Split(","c)
                     dsNewRow = ds_01A.Tables("sv18_01A").NewRow()
                     dsNewRow("rok") = "2024" : dsNewRow("kodsko") = p(0) : dsNewRow("icrkoko") = p(1) : dsNewRow("samsko") = "1"
                     For i = 9 To 45
                         dsNewRow(i) = "0"
                     Next
                     dsNewRow("P0116_02") = p(2)
                     ds_01A.Tables("sv18_01A").Rows.Add(dsNewRow)
                 Next
                 ' The command builder gives the adapter the insert command for the three added
                 ' rows; without one, Update has no InsertCommand and throws.
                 Dim cb = OleDb("OleDbCommandBuilder", da_01A)
                 da_01A.Update(ds_01A, "sv18_01A")

                 con_01ab.Open()
                 ' OleDb binds ? by position, so the three AddWithValue calls must follow the
                 ' order P0116_02, P0116_05, KODSKO; their names play no part, and chyba_ks1 takes
                 ' the literal True.
                 cmd = OleDb("OleDbCommand", "UPDATE sv18_01A SET P0116_02 = ? ,P0116_05= ?, chyba_ks1= True WHERE KODSKO = ?", con_01ab)
                 cmd.Parameters.AddWithValue("P0116_02", "6")
                 cmd.Parameters.AddWithValue("P0116_05", "4")
                 cmd.Parameters.AddWithValue("KODSKO", "017050001")
                 Assert.Equal(1, cmd.ExecuteNonQuery())
                 cmd = OleDb("OleDbCommand", "UPDATE sv18_01A SET P0116_02 = ? WHERE KODSKO = ?", con_01ab)
                 cmd.Parameters.AddWithValue("P0116_02", "x")
                 cmd.Parameters.AddWithValue("KODSKO", "017050003")
                 ' The test expects any exception for "x" in P0116_02, and the asserts below show
                 ' that this row keeps its 7.
                 Assert.ThrowsAny(Of Exception)(Sub() cmd.ExecuteNonQuery())
                 cmd = OleDb("OleDbCommand", "delete from  sv18_01A  WHERE KODSKO = ?", con_01ab)
                 cmd.Parameters.AddWithValue("KODSKO", "017050005")
                 cmd.ExecuteNonQuery()
                 con_01ab.Close()

                 iniDS_01A() : iniDS_01B()
                 Dim t = ds_01A.Tables("sv18_01A")
                 Assert.Equal({"KODSKO"}, t.PrimaryKey.Select(Function(c) c.ColumnName))
                 Assert.Equal({"KODSKO", "JAZMZN"}, ds_01B.Tables("sv18_01B").PrimaryKey.Select(Function(c) c.ColumnName))
                 ' Of the three inserted rows, 017050005 was deleted; row 0 holds the updated 6
                 ' and the flag, and row 1 its inserted 7.
                 Assert.Equal(2, t.Rows.Count)
                 Assert.Equal(6.0, t.Rows(0)("P0116_02"))
                 Assert.True(t.Rows(0)("CHYBA_KS1"))
                 Assert.Equal(7.0, t.Rows(1)("P0116_02"))
                 Assert.Equal(1, dvNew_01A.Count)

                 iniDS_pos_kur_01A()
                 ' Each remaining row falls in its own kraj, so the sums equal the single values:
                 ' 6 and 7 for P0116_02, 4 for P0116_05 in kraj 1, and one school counted there.
                 Dim kraje = ds_01A.Tables("sv18_01A").Select("kraj is not null", "kraj")
                 Assert.Equal({"1", "2"}, kraje.Select(Function(r) r("kraj")))
                 Assert.Equal({6.0, 7.0}, kraje.Select(Function(r) r("SK_116_02")))
                 Assert.Equal(4.0, kraje(0)("Sk_116_05"))
                 Assert.Equal(1, kraje(0)("pocet_skol"))
             End Sub)
    End Sub

End Class
