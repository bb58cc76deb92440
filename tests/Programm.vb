Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Startet das Programm wie beim Aufruf von WB41.exe über My.Application auf einem eigenen Thread,
''' in einem frischen Ordner mit einer Kopie von Source und eigenem HomePfad, und bedient seine
''' Fenster von außen über Invoke, wie ein Nutzer mit Maus und Tastatur.
''' </summary>
Module Programm

    Public Ordner As String
    Private UiThread As Thread

    ''' <summary>
    ''' Legt den Arbeitsordner an; Optionen.txt oder Statistikdateien können danach vor dem Start
    ''' in HomePfad geschrieben werden.
    ''' </summary>
    Public Sub Vorbereiten()
        Ordner = Path.Combine(Path.GetTempPath(), "WB41_" & Guid.NewGuid().ToString("N"))
        Dim Quelle As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Source")
        For Each Datei As String In Directory.GetFiles(Quelle, "*", SearchOption.AllDirectories)
            Dim Ziel As String = Path.Combine(Ordner, "Source", Datei.Substring(Quelle.Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(Ziel))
            File.Copy(Datei, Ziel)
        Next
        Environment.CurrentDirectory = Ordner
        HomePfad = Ordner & "\Wörterbuch Schwedisch-Deutsch\"
        Directory.CreateDirectory(Path.Combine(Ordner, "Wörterbuch Schwedisch-Deutsch"))
        MasterVersion = False
    End Sub

    ''' <summary>Startet das Programm und gibt den Testhinweis zurück, der zuerst erscheint.</summary>
    Public Function Starten() As frmAdvertise
        If Ordner Is Nothing Then Vorbereiten()
        UiThread = New Thread(Sub() My.MyApplication.Main(New String() {}))
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.IsBackground = True
        UiThread.Start()
        Return Warten(Of frmAdvertise)()
    End Function

    ''' <summary>Startet und verlässt den Testhinweis über "Testversion weiternutzen".</summary>
    Public Function Starten_Hauptfenster() As frmHaupt
        Dim Hinweis As frmAdvertise = Starten()
        If Lesen(Function() Hinweis.cmdAdvert1.Text) = "Testversion weiternutzen" Then
            Klicken(Hinweis.cmdAdvert1)
        Else
            Klicken(Hinweis.cmdAdvert2)
        End If
        Return Warten(Of frmHaupt)()
    End Function

    ''' <summary>Wartet, bis das Programm sich beendet hat.</summary>
    Public Function Beendet() As Boolean
        Beendet = UiThread.Join(20000)
    End Function

    Public Sub Aufraeumen()
        Dim Ende As Date = Now.AddSeconds(20)
        Do While UiThread IsNot Nothing AndAlso UiThread.IsAlive AndAlso Now < Ende
            Try
                Dim f As Form = Offene_Fenster().Last()
                f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
            Catch
            End Try
            Thread.Sleep(100)
        Loop
        UiThread = Nothing
        Environment.CurrentDirectory = Path.GetTempPath()
        Try
            Directory.Delete(Ordner, True)
        Catch
        End Try
        Ordner = Nothing
    End Sub

    Private Function Offene_Fenster() As List(Of Form)
        Do
            Try
                Return Application.OpenForms.Cast(Of Form)().ToList()
            Catch ex As InvalidOperationException
            End Try
        Loop
    End Function

    ''' <summary>Das oberste sichtbare Fenster des Programms vom Typ T.</summary>
    Public Function Warten(Of T As Form)() As T
        Dim Ende As Date = Now.AddSeconds(20)
        Do While Now < Ende
            Dim Fenster As List(Of Form) = Offene_Fenster()
            If Fenster.Count > 0 AndAlso TypeOf Fenster(Fenster.Count - 1) Is T Then
                Dim f As T = DirectCast(Fenster(Fenster.Count - 1), T)
                If Angezeigt(f) Then Return f
            End If
            Thread.Sleep(50)
        Loop
        Throw New TimeoutException("Kein Fenster " & GetType(T).Name & " erschienen")
    End Function

    ''' <summary>Sichtbar und mit Load fertig: Monos Form merkt sich, ob Shown schon kam.</summary>
    Private Function Angezeigt(ByVal f As Form) As Boolean
        Return f.IsHandleCreated AndAlso CBool(GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
    End Function

    ''' <summary>Wartet auf eine MsgBox, gibt ihren Text zurück und klickt die genannte Schaltfläche.</summary>
    Public Function Meldung_Beantworten(ByVal Schaltflaeche As String) As String
        Dim Ende As Date = Now.AddSeconds(20)
        Do While Now < Ende
            Dim Fenster As List(Of Form) = Offene_Fenster()
            If Fenster.Count > 0 AndAlso Fenster(Fenster.Count - 1).GetType().Name = "MessageBoxForm" Then
                Dim f As Form = Fenster(Fenster.Count - 1)
                If Angezeigt(f) Then
                    Dim Text As String = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                    Dim Knopf As Button = Lesen(Function() f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = Schaltflaeche))
                    Klicken(Knopf)
                    Do While Offene_Fenster().Contains(f)
                        Thread.Sleep(20)
                    Loop
                    Lesen(Function() 0)
                    Return Text
                End If
            End If
            Thread.Sleep(50)
        Loop
        Throw New TimeoutException("Keine Meldung erschienen")
    End Function

    ''' <summary>
    ''' Klickt im Fenster des Programms; öffnet der Klick einen modalen Dialog, kehrt der Aufruf
    ''' zurück, sobald dieser läuft.
    ''' </summary>
    Public Sub Klicken(ByVal Ziel As Object)
        Dim c As Control = TryCast(Ziel, Control)
        If c Is Nothing Then c = DirectCast(Ziel, MenuItem).GetMainMenu().GetForm()
        Ausloesen(c, Sub() CallByName(Ziel, "PerformClick", CallType.Method))
    End Sub

    ''' <summary>Die Eingabetaste in einem Feld, wie sie als KeyPress ankommt.</summary>
    Public Sub Enter_Druecken(ByVal Feld As Control)
        Dim Taste As MethodInfo = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
        Ausloesen(Feld, Sub() Taste.Invoke(Feld, New Object() {New KeyPressEventArgs(ChrW(13))}))
    End Sub

    Private Sub Ausloesen(ByVal c As Control, ByVal Aktion As MethodInvoker)
        Dim Anzahl As Integer = Offene_Fenster().Count
        Dim Ergebnis As IAsyncResult = c.BeginInvoke(Aktion)
        Dim Ende As Date = Now.AddSeconds(20)
        Do Until Ergebnis.IsCompleted OrElse Offene_Fenster().Count > Anzahl
            If Now > Ende Then Throw New TimeoutException("Das Programm antwortet nicht")
            Thread.Sleep(20)
        Loop
        ' Ein Fehler im Klick kommt hier an, wie beim Nutzer als Ausnahme.
        If Ergebnis.IsCompleted Then c.EndInvoke(Ergebnis)
    End Sub

    Public Sub Ausfuehren(ByVal Aktion As Action)
        Oberstes_Fenster().Invoke(Aktion)
    End Sub

    Public Function Lesen(Of T)(ByVal Wert As Func(Of T)) As T
        Return DirectCast(Oberstes_Fenster().Invoke(Wert), T)
    End Function

    Private Function Oberstes_Fenster() As Form
        Return Offene_Fenster().Last(Function(f) f.IsHandleCreated AndAlso Not f.IsDisposed)
    End Function

End Module
