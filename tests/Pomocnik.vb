Imports System.Collections.Concurrent
Imports System.IO
Imports System.Threading

' Spoločné pre testy: všetko beží na jednom vlákne okien (predvolené formuláre My.Forms sú
' pre každé vlákno iné), s čerstvými dátami v adresári programu a s odpoveďami na modálne okná.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Pomocnik

    Private ReadOnly fronta As New BlockingCollection(Of Action)
    Private vlakno As Thread
    ' Modálne okná, ktoré testy videli (aj okná správ: Mono ich po zatvorení neuvoľní).
    Private ReadOnly okna As New List(Of Form)

    ''' <summary>Spustí akciu na vlákne okien a počká na ňu; jej výnimku hodí ďalej.</summary>
    Public Sub NaUI(akcia As Action)
        If vlakno Is Nothing Then
            vlakno = New Thread(Sub()
                                    For Each a In fronta.GetConsumingEnumerable()
                                        a()
                                    Next
                                End Sub)
            vlakno.SetApartmentState(ApartmentState.STA)
            vlakno.IsBackground = True
            vlakno.Start()
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() NaUI(AddressOf ZatvorFormulare)
        End If
        Dim chyba As Exception = Nothing
        Dim hotovo As New ManualResetEventSlim
        fronta.Add(Sub()
                       Try
                           akcia()
                       Catch ex As Exception
                           chyba = ex
                       End Try
                       hotovo.Set()
                   End Sub)
        If Not hotovo.Wait(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("Okno ostalo otvorené.")
        If chyba IsNot Nothing Then Throw New Exception(chyba.Message, chyba)
    End Sub

    ''' <summary>Adresár programu (Application.StartupPath je adresár testov).</summary>
    Public ReadOnly Property Adresar As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    ''' <summary>
    ''' Nový štart: pôvodné dáta z vzor\ späť do adresára programu, zatvorené okná, prázdne
    ''' datasety Module2 a znovu Menu_Load. Prihlási rok 2024, mesiac 09, ak prihlas.
    ''' </summary>
    Public Sub NovyStart(Optional prihlas As Boolean = True)
        KopirujAdresar(Path.Combine(Adresar, "vzor"), Adresar)
        ZatvorFormulare()
        ds_01ABJ = New DataSet : ds_01A = New DataSet : ds_01B = New DataSet : ds_01J = New DataSet
        dvNew_01A = New DataView : dvNew_01B = New DataView
        dvNew_reg_dot = New DataView : dvNew_reg_z = New DataView
        Global.v18.My.MyProject.Forms.Menu.Show()
        If prihlas Then
            strRok = "2024" : strMesiac = "09" : heslo = True
        End If
    End Sub

    ''' <summary>
    ''' Zavrie a uvoľní všetky formuláre, aj predvolené, ktoré sa neukázali: formulár, ktorý
    ''' ostane finalizátoru, Mono na konci behu zhodí.
    ''' </summary>
    Private Sub ZatvorFormulare()
        For Each f In okna
            f.Dispose()
        Next
        okna.Clear()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Dim formulare = Global.v18.My.MyProject.Forms
        For Each pole In formulare.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim f = TryCast(pole.GetValue(formulare), Form)
            If f IsNot Nothing Then
                f.Dispose()
                pole.SetValue(formulare, Nothing)
            End If
        Next
    End Sub

    ' Triedy OleDb z v18 (v testoch je meno System.Data.OleDb dvojznačné).
    Public Function OleDb(trieda As String, ParamArray argumenty() As Object) As Object
        Return Activator.CreateInstance(GetType(Global.v18.Menu).Assembly.GetType("System.Data.OleDb." & trieda), argumenty)
    End Function

    ''' <summary>Napíše text do poľa a odíde z neho ako Tab (spustí Validating).</summary>
    Public Sub Zadaj(tb As TextBox, text As String)
        tb.Focus()
        tb.Text = text
        tb.FindForm().SelectNextControl(tb, True, True, True, True)
    End Sub

    Private Sub KopirujAdresar(odkial As String, kam As String)
        Directory.CreateDirectory(kam)
        For Each subor In Directory.GetFiles(odkial)
            File.Copy(subor, Path.Combine(kam, Path.GetFileName(subor)), True)
        Next
        For Each podadresar In Directory.GetDirectories(odkial)
            KopirujAdresar(podadresar, Path.Combine(kam, Path.GetFileName(podadresar)))
        Next
    End Sub

    ''' <summary>
    ''' Spustí akciu na vlákne okien a odpovedá na modálne okná, ktoré otvorí: každé okno správy
    ''' dostane ďalšiu odpoveď (potom OK) a jeho text pribudne do výsledku; iné modálne okno dostane
    ''' naOkne, a bez neho sa zatvorí (náhľad tlače).
    ''' </summary>
    Public Function SOdpovedami(akcia As Action, odpovede As DialogResult(), Optional naOkne As Action(Of Form) = Nothing) As List(Of String)
        Dim hlasky As New List(Of String)
        Dim fronta As New Queue(Of DialogResult)(odpovede)
        NaUI(Sub()
                 Dim videne As New HashSet(Of Form)
                 Dim casovac As New Windows.Forms.Timer With {.Interval = 200}
                 AddHandler casovac.Tick, Sub()
                                              For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                  If Not f.Modal OrElse videne.Contains(f) OrElse Not f.Visible Then Continue For
                                                  videne.Add(f)
                                                  okna.Add(f)
                                                  If f.GetType().Name = "MessageBoxForm" Then
                                                      hlasky.Add(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                                      f.DialogResult = If(fronta.Count > 0, fronta.Dequeue(), DialogResult.OK)
                                                  ElseIf naOkne IsNot Nothing Then
                                                      naOkne(f)
                                                  Else
                                                      f.Close()
                                                  End If
                                              Next
                                          End Sub
                 casovac.Start()
                 Try
                     akcia()
                 Finally
                     casovac.Dispose()
                 End Try
             End Sub)
        Return hlasky
    End Function

End Module
