Imports WelnoVio

''' <summary>
''' Runs every test on one UI thread: the program's default form instances (My.Forms) and its
''' timers belong to the thread that made them.
''' </summary>
Public Module Ui
    Private uiThread As Threading.Thread
    Private träger As Control

    Public Sub Run(ByVal aktion As Action)
        If uiThread Is Nothing Then
            Dim bereit As New Threading.ManualResetEvent(False)
            Dim startFehler As Exception = Nothing
            uiThread = New Threading.Thread(Sub()
                                                Try
                                                    träger = New Control
                                                    träger.CreateControl()
                                                    Dim h = träger.Handle
                                                Catch ex As Exception
                                                    startFehler = ex
                                                End Try
                                                bereit.Set()
                                                If startFehler Is Nothing Then Application.Run()
                                            End Sub)
            uiThread.IsBackground = True
            uiThread.SetApartmentState(Threading.ApartmentState.STA)
            uiThread.Start()
            bereit.WaitOne()
            If startFehler IsNot Nothing Then
                uiThread = Nothing
                Throw New Exception("Kein UI-Thread: " & startFehler.Message, startFehler)
            End If
        End If
        Dim fehler As Exception = Nothing
        träger.Invoke(New MethodInvoker(Sub()
                                             Try
                                                 aktion()
                                             Catch ex As Exception
                                                 fehler = ex
                                             End Try
                                         End Sub))
        If fehler IsNot Nothing Then Throw New Exception(fehler.Message, fehler)
    End Sub

    ''' <summary>
    ''' Answers the next modal dialog that fits: a timer started before the call that opens it
    ''' finds the dialog in Application.OpenForms and hands it to the answer.
    ''' </summary>
    Public Sub Antworte(ByVal passt As Func(Of Form, Boolean), ByVal antwort As Action(Of Form))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Visible AndAlso passt(f) Then
                                       t.Stop()
                                       antwort(f)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Clicks the button of a dialog (a message box too) whose text is given.</summary>
    Public Sub Klicke(ByVal f As Form, ByVal text As String)
        For Each c As Control In Alle(f)
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = text Then
                CType(c, Button).PerformClick()
                Return
            End If
        Next
        Throw New Exception("no button " & text & " on " & f.Text)
    End Sub

    ''' <summary>Answers the next file dialog as a user does: types the path, clicks Open or Save.</summary>
    Public Sub WähleDatei(ByVal knopf As String, ByVal pfad As String)
        Antworte(Function(f) f.GetType().Name = "DialogForm",
                 Sub(f)
                     For Each c As Control In Alle(f)
                         If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then c.Text = pfad
                     Next
                     Klicke(f, knopf)
                 End Sub)
    End Sub

    Public Function Alle(ByVal c As Control) As List(Of Control)
        Dim liste As New List(Of Control)
        For Each k As Control In c.Controls
            liste.Add(k)
            liste.AddRange(Alle(k))
        Next
        Return liste
    End Function

    ''' <summary>A fresh start: stored settings back to their defaults and a new main window.</summary>
    Public Function Starte(Optional ByVal zurücksetzen As Boolean = True) As FormMain
        If zurücksetzen Then WelnoVio.My.MySettings.Default.Reset()
        WelnoVio.My.MySettings.Default.ProgrammStartAnzahl = 2
        WelnoVio.My.MyProject.Forms.FormMain = Nothing
        Dim f = WelnoVio.My.MyProject.Forms.FormMain
        f.Show()
        Application.DoEvents()
        Return f
    End Function
End Module
