Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program's forms in the tests as the program runs them: all on one thread with its own
''' message loop, the current directory on the build output that holds Bilder, Sound, Texte and Hilfe.
''' </summary>
Friend Module Ui
    Private ReadOnly Auftraege As New BlockingCollection(Of Action)()
    Private ReadOnly Faden As Thread = Faden_starten()

    Friend ReadOnly Property F As WindowsApplication1.My.MyProject.MyForms
        Get
            Return WindowsApplication1.My.MyProject.Forms
        End Get
    End Property

    Private Function Faden_starten() As Thread
        IO.Directory.SetCurrentDirectory(IO.Path.GetDirectoryName(GetType(Ui).Assembly.Location))
        Dim T As New Thread(Sub()
                                Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
                                For Each Auftrag In Auftraege.GetConsumingEnumerable()
                                    Auftrag()
                                Next
                            End Sub)
        T.IsBackground = True
        T.SetApartmentState(ApartmentState.STA)
        T.Start()
        Return T
    End Function

    ''' <summary>Runs a test's steps on the forms' thread and hands back what they throw.</summary>
    Friend Sub Run(Schritte As Action)
        Dim Fehler As Exception = Nothing
        Using Fertig As New ManualResetEventSlim()
            Auftraege.Add(Sub()
                              Try
                                  Schritte()
                              Catch ex As Exception
                                  Fehler = ex
                              Finally
                                  Fertig.Set()
                              End Try
                          End Sub)
            If Not Fertig.Wait(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("UI-Schritte hängen")
        End Using
        If Fehler IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Fehler).Throw()
    End Sub

    ''' <summary>Lets the message loop run (timers, painting) until the condition holds.</summary>
    Friend Function Warten(Bedingung As Func(Of Boolean), Optional ms As Integer = 15000) As Boolean
        Dim Uhr = Stopwatch.StartNew()
        Do Until Bedingung()
            If Uhr.ElapsedMilliseconds > ms Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>A user's click: only on a control that is shown and enabled.</summary>
    Friend Sub Klick(Ziel As Control)
        Assert.True(Ziel.Visible AndAlso Ziel.Enabled, Ziel.Name & " kann nicht angeklickt werden")
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ziel, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    Friend Sub Klick(Eintrag As ToolStripItem)
        Assert.True(Eintrag.Enabled, Eintrag.Name & " ist gesperrt")
        Eintrag.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs a step that opens a modal window (MessageBox, dialog), closes that window with the given
    ''' result as soon as it is shown, and hands back its message (or title, or what Lesen reads).
    ''' </summary>
    Friend Function Modal(Schritt As Action, Optional Ergebnis As DialogResult = DialogResult.OK, Optional Lesen As Func(Of Form, String) = Nothing) As String
        Dim Vorher = Application.OpenForms.Cast(Of Form)().ToList()
        Dim Meldung As String = Nothing
        Using Uhr As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler Uhr.Tick, Sub()
                                     For Each Fenster As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                         If Fenster.Visible AndAlso Not Vorher.Contains(Fenster) Then
                                             Dim Feld = Fenster.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                             Meldung = If(Lesen IsNot Nothing, Lesen(Fenster), If(Feld Is Nothing, Fenster.Text, CStr(Feld.GetValue(Fenster))))
                                             Fenster.DialogResult = Ergebnis
                                             Fenster.Close()
                                         End If
                                     Next
                                 End Sub
            Uhr.Start()
            Schritt()
            Uhr.Stop()
        End Using
        Return Meldung
    End Function
End Module
