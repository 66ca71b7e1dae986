Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO


''' <summary>
''' Main form. The board is a 7 by 7 grid in which 33 cells have a button. Besetzt holds occupancy
''' and the button images mirror it. Play, undo, import and replay all change the board through Zug.
''' </summary>
Public Class Steckhalma

    'Ziel dieses Einsiedlerspiels ist es nur einen Stein übrig zu lassen

    Private ApplicationTitle As String 'Titel wird aus dem Manifest gelesen
    Private Version As String 'Versionsnummer wird aus dem Manifest gelesen
    Private Copyright As String

    Private ft As Font = New Font("Arial", 8, FontStyle.Bold)
    Private mycontext As BufferedGraphicsContext
    Private grafx As BufferedGraphics
    Private comRec As Rectangle ' größe  des bg-Objektes
    Private tmpInt As Integer
    Private mybackground As Image
    Private ButtonName As String             'Name eines Buttons in Kontext zugewiesen
    Private MaxMin As Size = New System.Drawing.Size             'zum Einhalten der Fenstergröße beim minimieren und maximieren


    Private VonZeile As Integer              'Ursprungzeile des zu bewegenden Steins
    Private VonSpalte As Integer             'Ursprungsspalte 
    Private Zeile As Integer                'Zeile des logischen Buttons
    Private Spalte As Integer                'Spalte des logischen Buttons
    Private Auswahl As Integer               'Eins Von-Auswahl oder Zwei = Nach-Auswahl
    ''' <summary>
    ''' Indexed 1 to 7 by row and column; index 0 is never used.
    ''' </summary>
    Private Besetzt(7, 7) As Boolean         'Flag zur Belegung der virtuellen Felder
    Private DemoIsRunning As Boolean         'Flag zur Änderung der Button-Reaktion bei Vorführung
    Private FirstStep As Boolean             'Dient dazu jeweils das Ausgangs und Zielfeld zu visualisieren
    Private StopRequest As Boolean            'Anhalten der Vorführung
    Private GoBack As Boolean                'Zurücksetzen eines Zuges
    Private Journal() As Bewegung            'Zugspeicher
    Public SaveJournalInd As New JournalIndex

    Private JournalInd As Integer            'ständig aktueller Journalindex
    Private Bound As Integer                 'Speicher der BLOCK-Obergrenze zur Vorführung
    ''' <summary>
    ''' Each recorded move removes one of the 32 starting pegs and each undo puts one back, so on
    ''' this board JournalInd stays at 31 or below. Journal is dimensioned 0 to this value, and slot
    ''' 0 is never used.
    ''' </summary>
    Private MaxJournalInd As Integer = 50    'So viel Züge gespeichert werden können
    Private Ind As Integer                   'Temporärer Index (im Timer benötigt)
    Private Interval As Integer              'Speicher des Zeitintervalls für die Vorführung



    Private Enum Auswahl_Typ
        Von = 1
        Nach = 2
    End Enum

    ''' <summary>
    ''' BinaryFormatter stores field names and types, so changing these fields makes existing ebt
    ''' files unreadable. All four values are board coordinates from 1 to 7.
    ''' </summary>
    <Serializable()> Public Structure Bewegung
        Public VonZeile As Integer
        Public VonSpalte As Integer
        Public NachZeile As Integer
        Public NachSpalte As Integer
    End Structure

    <Serializable()> Public Structure JournalIndex
        Public Index As Integer
    End Structure

    'Beim Import nur die Typen des Spielstands zulassen
    Private Class SpielstandBinder
        Inherits SerializationBinder

        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            ' Only these two full type names are resolved. Any other type raises
            ' SerializationException, which Import reports through its Catch. Renaming or moving
            ' Bewegung or JournalIndex changes these names, so files written earlier would no
            ' longer load.
            If typeName = GetType(Bewegung).FullName Then Return GetType(Bewegung)
            If typeName = GetType(JournalIndex).FullName Then Return GetType(JournalIndex)
            Throw New SerializationException("Unzulässiger Datentyp: " & typeName)
        End Function
    End Class


    'Beim Anwendungsstart wird die mitgelieferte Grafik geladen, das Anwendungsfenster angepasst und die Steine des Spielfeldes werden versteckt

    Private Sub Steckhalma_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Minimum and maximum size are pinned to the designer size, because the drawing buffer is
        ' allocated for the current DisplayRectangle and would not cover a larger window.
        MaxMin = Me.Size
        Me.MaximumSize = MaxMin
        Me.MinimumSize = MaxMin
        ApplicationTitle = "Anwendung: " & My.Application.Info.Title
        Version = "Version: " & My.Application.Info.Version.ToString
        Copyright = My.Application.Info.Copyright
        ' Turn on the UserPaint style
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        ' Turn on double buffering
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True

        mycontext = BufferedGraphicsManager.Current ' get the buffer of the application domain
        ' maximum size for the primary graphics buffer of the buffered graphics context
        mycontext.MaximumBuffer = Me.DisplayRectangle.Size
        ' OnPaint renders grafx, so this buffer must exist before the first paint.
        grafx = mycontext.Allocate(Me.CreateGraphics, Me.DisplayRectangle) 'create graphics buffer
        mybackground = My.Resources.Steckhalma
        'den Ersten Teil des Background zeichnen
        comRec = Me.DisplayRectangle
        grafx.Graphics.DrawImage(mybackground, comRec)


        ' Bottom of the client area. With a client height of 625 and Y of 0, the three text lines
        ' start at y 575, 590 and 605.
        tmpInt = DisplayRectangle.Y + DisplayRectangle.Height

        grafx.Graphics.DrawString(ApplicationTitle, ft, Brushes.Black, New Point(6, tmpInt - 50))
        grafx.Graphics.DrawString(Version, ft, Brushes.Black, New Point(6, tmpInt - 35))
        grafx.Graphics.DrawString(Copyright, ft, Brushes.Black, New Point(6, tmpInt - 20))

        'anderes Background laden

        mybackground = My.Resources.EinerBleibtBgd2

        ZugZurück.Visible = False
        TextBox1.Visible = False

        'Die Buttons des Spielfeldes erstmal verstecken

        For z As Integer = 1 To 2
            For s As Integer = 3 To 5
                ' The three loops cover the 33 board cells: rows 1 to 2 and 6 to 7 in columns 3 to
                ' 5, and rows 3 to 5 in columns 1 to 7. The buttons stay hidden, and cannot be
                ' clicked, until a game is started.
                ButtonName = "Button" & z & s
                Me.Controls(ButtonName).Visible = False
            Next
        Next

        For z As Integer = 3 To 5
            For s As Integer = 1 To 7
                ButtonName = "Button" & z & s
                Me.Controls(ButtonName).Visible = False
            Next
        Next

        For z As Integer = 6 To 7
            For s As Integer = 3 To 5
                ButtonName = "Button" & z & s
                Me.Controls(ButtonName).Visible = False
            Next
        Next

        'Array für den Journaleintrag auf start schicken
        ReDim Journal(MaxJournalInd)

        Interval = 2000

    End Sub

    Private Sub NeuesSpiel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuesSpiel.Click

        'Zeitgeber aus für Vorführung
        Timer1.Stop()
        'Vorführung-Flag aus
        DemoIsRunning = False
        'Anhalteflag aus
        StopRequest = False
        'Neues Spiel
        Initialisieren()

        ' Replaces the start screen with the game background and repaints.
        DrawtoBuffer(grafx.Graphics) 'grafic buffer'


    End Sub

    ''' <summary>
    ''' Resets the board, selection and counters to a fresh game. Journal contents are kept, so a
    ''' replay or import can use them afterwards.
    ''' </summary>
    Private Sub Initialisieren()
        Dim z, s As Integer

        For z = 1 To 2
            For s = 3 To 5
                ButtonName = "Button" & z & s
                Me.Controls(ButtonName).BackgroundImage = My.Resources.stein 'Steine setzen
                Me.Controls(ButtonName).Visible = True
            Next
        Next

        For z = 3 To 5
            For s = 1 To 7
                ButtonName = "Button" & z & s
                Me.Controls(ButtonName).BackgroundImage = My.Resources.stein 'Steine setzen
                Me.Controls(ButtonName).Visible = True
            Next
        Next

        For z = 6 To 7
            For s = 3 To 5
                ButtonName = "Button" & z & s
                Me.Controls(ButtonName).BackgroundImage = My.Resources.stein 'Steine setzen
                Me.Controls(ButtonName).Visible = True
            Next
        Next

        ' The centre cell 4,4 starts empty. This image and Besetzt(4, 4) below must agree.
        Button44.BackgroundImage = My.Resources.stein2           'Stein 2 herausnehmen


        'Belegung auf true setzen

        For z = 1 To 7
            For s = 1 To 7
                ' All 49 cells are set, including the corners without a button. Both ends of a
                ' move are clicked buttons, so only the 33 button cells ever change.
                Besetzt(z, s) = True
            Next
        Next

        Besetzt(4, 4) = False   'wieder Stein 2 herausnehmen

        Auswahl = Auswahl_Typ.Von   'nach Initialisierung wird der Ausgangsstein gewählt
        GoBack = False          'Rücksetzen ist nicht erlaubt
        ZugZurück.Visible = True  'Rücksetzbutton erscheint
        TextBox1.Visible = True
        TextBox1.Text = "0"
        ' Bound must be copied before JournalInd is zeroed. It keeps the move count of the game
        ' just left, and a replay stops when Ind reaches it.
        Bound = JournalInd    'Schutz vor zu großer Ergänzung des Indexes

        JournalInd = 0        'Journalindex zurücksetzen
        Ind = 0               'Journalindex zurücksetzen
        FirstStep = True      'Flag wie oft ein Zug automatisch vorgeführt wird

    End Sub

    'Den Steckhalma SPielverlauf kann man jederzeit beenden

    Private Sub Beenden_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Beenden.Click
        'Close the form. 
        Me.Close()
    End Sub

    'Alle Grafikelemente ind den Puffer schreiben
    'In OnPaint erfolgt das Rendern ,siehe weiter unten
    Private Sub DrawtoBuffer(ByVal g As Graphics)

        'Grafikobjekt entsorgen
        grafx.Dispose()

        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        ' Turn on double buffering
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True

        'create graphics buffer
        mycontext = BufferedGraphicsManager.Current ' get the buffer of the application domain
        ' maximum size for the primary graphics buffer of the buffered graphics context
        mycontext.MaximumBuffer = Me.DisplayRectangle.Size
        Using ziel As Graphics = Me.CreateGraphics
            grafx = mycontext.Allocate(ziel, Me.DisplayRectangle) 'create graphics buffer
        End Using

        'Background
        mybackground = My.Resources.EinerBleibtBgd2
        comRec = Me.DisplayRectangle
        grafx.Graphics.DrawImage(mybackground, comRec)


        'Neuzeichnen des Fensters anstoßen
        Me.Invalidate()
    End Sub

    'Im Paint gegen den Graphicsbuffer rendern

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        'zum Graphicsbuffer rendern
        grafx.Render(e.Graphics)

    End Sub

    'Auswahl eines Feldes nach Auswertung, ob erstes oder zweites Feld angeklickt ist verzweigen

    Private Sub Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button43.Click, _
        Button53.Click, Button52.Click, Button51.Click, Button33.Click, Button32.Click, Button31.Click, _
        Button41.Click, Button42.Click, Button73.Click, Button74.Click, Button75.Click, Button63.Click, _
        Button64.Click, Button65.Click, Button54.Click, Button55.Click, Button56.Click, Button57.Click, _
        Button46.Click, Button45.Click, Button47.Click, Button44.Click, Button37.Click, Button36.Click, _
        Button35.Click, Button34.Click, Button23.Click, Button24.Click, Button25.Click, Button13.Click, _
        Button14.Click, Button15.Click


        ' Clicks during a replay are ignored, so the board and journal change only through the
        ' timer.
        If DemoIsRunning Then
            Exit Sub
        End If
        'Zeilen und Spalte der Buttons ermitteln und für die Journal- Actionliste ablegen

        Zeile = Val(Mid(sender.name, 7, 1)) 'nur der Teil vom siebten Zeichen mit einer Länge von 1
        Spalte = Val(Mid(sender.name, 8, 1)) 'nur der Teil vom achten Zeichen mit einer Länge von 1


        Select Case Auswahl
            Case Auswahl_Typ.Von
                'Ursprungszeile und -spalte des Steins, den man bewegen will
                Auswahl = Auswahl_Typ.Nach 'Auswahl des Zielfeldes
                VonZeile = Zeile
                VonSpalte = Spalte
                If Not Besetzt(Zeile, Spalte) Then   'Ist das Ausgangsfeld leer, erscheint eine Meldung und die Auswahl beginnt erneut
                    MsgBox("Gewähltes Ausgangsfeld ist leer!")
                    Auswahl = Auswahl_Typ.Von
                End If
            Case Auswahl_Typ.Nach
                ' The selection is reset before Zug, so whether the move succeeds or is refused,
                ' the next click picks a new origin.
                Auswahl = Auswahl_Typ.Von
                'Rücksetz Test
                If JournalInd + 1 > MaxJournalInd And Not GoBack Then
                    MsgBox("Kapazität für den Zugspeicher überschritten. Fortsetzung nur nach Rücksetzen von Zügen möglich.")
                    Exit Sub
                End If

                Zug()

        End Select

    End Sub


    'Man verschiebt einen Stein in ein zwei Felder weit entferntes Loch, indem man den Stein dazwischen überspringt und somit herausnimmt 
    ' zulässig ist eine Bewegung in die waagerechte, wenn man eine Bewegung in Spalte vollzieht,
    ' bzw. bei Bewegung in die senkrechte, wenn man eine Bewegung in der Zeile vollzieht; Bewegung bei Rücksetzung ist denkbar
    '   In allen anderen Fällen ist unzulässig und somit keine Bewegung, auch Schrägzugausführung ist verboten

    Private Sub Zug()

        'Verboten : Schräge Züge sind nicht gestattet
        If VonZeile <> Zeile And VonSpalte <> Spalte Then ' Verbotener Schräger Zug
            MsgBox("Ungültiger Zug")
            Auswahl = Auswahl_Typ.Von
            Exit Sub
        End If

        'Zug in der Waagerechten
        If VonZeile = Zeile Then
            ' Clicking the same cell twice passes the diagonal check and is refused here, because
            ' the distance is 0.
            If Math.Abs(Spalte - VonSpalte) <> 2 Then
                MsgBox("Falsche Schrittweite")
                Auswahl = Auswahl_Typ.Von
                Exit Sub
            End If
            If Besetzt(Zeile, Spalte) = True Then
                MsgBox("Zielfeld ist besetzt")
                Auswahl = Auswahl_Typ.Von
                Exit Sub
            End If
            'beim Rücksetzen muss das Zwischenfeld nicht belegt sein
            If Spalte - VonSpalte > 0 Then
                If Not GoBack Then
                    If Besetzt(Zeile, Spalte - 1) = False Then
                        MsgBox("Kein Sprung erlaubt. Zwischenfeld ist leer!")
                        Auswahl = Auswahl_Typ.Von
                        Exit Sub

                    End If
                End If
                ' Spalte - 2 is the origin of a rightward jump. With origin column 2 and target
                ' column 4, column 2 is cleared and column 3 is the jumped cell.
                ButtonName = "Button" & Zeile & Spalte - 2
                Controls(ButtonName).BackgroundImage = My.Resources.stein2
                Besetzt(Zeile, Spalte - 2) = False
                ButtonName = "Button" & VonZeile & Spalte - 1
                If GoBack Then
                    Controls(ButtonName).BackgroundImage = My.Resources.stein
                    Besetzt(VonZeile, Spalte - 1) = True
                Else
                    Controls(ButtonName).BackgroundImage = My.Resources.stein2
                    Besetzt(VonZeile, Spalte - 1) = False

                End If
            End If
            If Spalte - VonSpalte < 0 Then
                If Not GoBack Then
                    If Besetzt(Zeile, Spalte + 1) = False Then
                        MsgBox("Kein Sprung erlaubt. Zwischenfeld ist leer!")
                        Auswahl = Auswahl_Typ.Von
                        Exit Sub

                    End If
                End If
                ButtonName = "Button" & Zeile & Spalte + 2
                Controls(ButtonName).BackgroundImage = My.Resources.stein2
                Besetzt(Zeile, Spalte + 2) = False
                ButtonName = "Button" & VonZeile & Spalte + 1
                If GoBack Then
                    Controls(ButtonName).BackgroundImage = My.Resources.stein
                    Besetzt(VonZeile, Spalte + 1) = True
                Else
                    Controls(ButtonName).BackgroundImage = My.Resources.stein2
                    Besetzt(VonZeile, Spalte + 1) = False

                End If
            End If

        End If

        'Zug in der Senkrechten
        If VonSpalte = Spalte Then
            If Math.Abs(Zeile - VonZeile) <> 2 Then
                MsgBox("Falsche Schrittweite")
                Auswahl = Auswahl_Typ.Von
                Exit Sub
            End If
            If Besetzt(Zeile, Spalte) = True Then
                MsgBox("Zielfeld ist besetzt")
                Auswahl = Auswahl_Typ.Von
                Exit Sub
            End If

            If Zeile - VonZeile > 0 Then
                If Not GoBack Then
                    If Besetzt(Zeile - 1, Spalte) = False Then
                        MsgBox("Kein Sprung erlaubt. Zwischenfeld ist leer!")
                        Auswahl = Auswahl_Typ.Von
                        Exit Sub

                    End If
                End If
                ButtonName = "Button" & Zeile - 2 & Spalte
                Controls(ButtonName).BackgroundImage = My.Resources.stein2
                Besetzt(Zeile - 2, Spalte) = False
                ButtonName = "Button" & Zeile - 1 & Spalte
                If GoBack Then
                    Controls(ButtonName).BackgroundImage = My.Resources.stein
                    Besetzt(Zeile - 1, Spalte) = True
                Else
                    Controls(ButtonName).BackgroundImage = My.Resources.stein2
                    Besetzt(Zeile - 1, Spalte) = False

                End If
            End If
            If Zeile - VonZeile < 0 Then
                If Not GoBack Then
                    If Besetzt(Zeile + 1, Spalte) = False Then
                        MsgBox("Kein Sprung erlaubt. Zwischenfeld ist leer!")
                        Auswahl = Auswahl_Typ.Von
                        Exit Sub

                    End If
                End If
                ButtonName = "Button" & Zeile + 2 & Spalte
                Controls(ButtonName).BackgroundImage = My.Resources.stein2
                Besetzt(Zeile + 2, Spalte) = False
                ButtonName = "Button" & Zeile + 1 & Spalte
                If GoBack Then
                    Controls(ButtonName).BackgroundImage = My.Resources.stein
                    Besetzt(Zeile + 1, Spalte) = True
                Else
                    Controls(ButtonName).BackgroundImage = My.Resources.stein2
                    Besetzt(Zeile + 1, Spalte) = False

                End If
            End If

        End If
        ' In an undo this refills the original origin.
        ButtonName = "Button" & Zeile & Spalte 'Das Zielfeld wird als besetzt markiert, und somit auch hinsichtlich des Zugspeichers
        Controls(ButtonName).BackgroundImage = My.Resources.stein
        Besetzt(Zeile, Spalte) = True
        If Not GoBack Then  'Erhöhung des journals und Schreibens der bewegung, wenn es sich um keine Rücksetztung handelt
            ' Journal is 1-based: the first move goes into slot 1.
            JournalInd = JournalInd + 1
            Journal(JournalInd).VonSpalte = VonSpalte
            Journal(JournalInd).NachSpalte = Spalte
            Journal(JournalInd).VonZeile = VonZeile
            Journal(JournalInd).NachZeile = Zeile
        Else  'Bei Rücksetzung wir die Journaldaten nicht gespeichert sondern gelöscht und der Index zurückgesetzt
            ' Undo only lowers the index. The old entry stays in Journal until the next move
            ' overwrites it, so slots above JournalInd are not part of the game.
            JournalInd = JournalInd - 1
        End If
        ' Shows how many moves the current game holds.
        TextBox1.Text = JournalInd
    End Sub

    'Diese Prozedur reagiert auf den Zeitgebertick
    'Es wird ein Journalzug bei der automatischen Vorführung jeweils vor oder zurück geschritten
    'mit jedem Zeitgebertick

    Private Sub Timer1_Tick(ByVal sender As Object, _
   ByVal e As System.EventArgs) Handles Timer1.Tick
        'Verhinderung der doppelten Ausführung eines letzten Arbeitsschrittes
        If Ind = Bound And FirstStep Then
            Timer1.Stop()
            DemoIsRunning = False
            Auswahl = Auswahl_Typ.Von
            Exit Sub
        Else
            ZugVorführung()
        End If

    End Sub



    'Die Automatische Vorführung erfolgt
    'im eingestellten Intervall.
    'bei jedem Zug werden die beiden beteiligten Felder gekennzeichnet

    Private Sub Zugvorführungstarten_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ZugvorführungStart.Click

        'Ist schon ein Spiel geladen?
        If JournalInd = 0 Then
            ' After a new game JournalInd is 0, so there is nothing to replay.
            MsgBox("Keine gespeicherten Züge verfügbar")
            Exit Sub

        End If

        'Keine doppelte Ausführung erlauben
        If DemoIsRunning Then
            Exit Sub
        End If

        'Neuanfang
        Initialisieren()

        ' Initialisieren above has copied the move count into Bound and zeroed JournalInd and Ind,
        ' so the replay rebuilds the board from the first recorded move.
        Timer1.Interval = Interval
        Timer1.Start()           'Zeitgeber ein, startet mit intervall
        DemoIsRunning = True     'Flag auf aktiviert demo
        StopRequest = False      'Anhalteflag aus
        FirstStep = True         'merkmal für erster Schritt einer Vorführung

    End Sub


    'Bei der automatischen Vorführung wird immer abwechselnd das Von- und Zielfeld angesteuert und
    'visualisiert

    Private Sub ZugVorführung()
        If FirstStep Then
            Ind = Ind + 1

            FirstStep = False
            VonSpalte = Journal(Ind).VonSpalte
            Spalte = Journal(Ind).NachSpalte
            VonZeile = Journal(Ind).VonZeile
            Zeile = Journal(Ind).NachZeile
            ButtonName = "Button" & VonZeile & VonSpalte 'das gewählte Ausgangsfeld erhält eine rote Farbe
            ' The second tick's Zug replaces these marked images with the normal empty and peg
            ' images.
            Controls(ButtonName).BackgroundImage = My.Resources.steinred

            ButtonName = "Button" & Zeile & Spalte  'das gewählte Zielfeld erhält ein grünen Farbton
            Controls(ButtonName).BackgroundImage = My.Resources.stein2green


        Else

            FirstStep = True
            ' GoBack is False here, so each replayed move is written again into Journal(Ind) with
            ' the same values, and JournalInd climbs in step with Ind.
            Zug()

            'Anhalten der Vorführung nach einem vollständigen Zug
            If StopRequest Then
                Timer1.Stop()
                DemoIsRunning = False
            End If

        End If


    End Sub

    'Zeitintervall der Vorführung auf 3 bzw. 5 Sekunden setzen

    Private Sub Sekunden3_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Sekunden3.Click
        ' Setting Timer1.Interval directly also applies the new pace to a running replay.
        Interval = 3000
        Timer1.Interval = Interval
    End Sub

    Private Sub Sekunden5_Click(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles Sekunden5.Click
        Interval = 5000
        Timer1.Interval = Interval
    End Sub

    'Die Zugvorführung kann man jederzeit anhalten.

    Private Sub ZugvorführungAnhalten_Click(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles ZugvorführungHalt.Click

        ' This only requests the halt. ZugVorführung stops the timer once the move in progress is
        ' complete.
        StopRequest = True
    End Sub

    'Die Vorführung kann jederzeit fortgesetzt werden

    Private Sub ZugvorführungFortsetzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZugvorführungFortsetzen.Click
        'Ist schon ein Spiel geladen?
        If JournalInd = 0 Then
            MsgBox("Keine gespeicherten Züge verfügbar")
            Exit Sub

        End If

        'Keine doppelte Ausführung erlauben
        If DemoIsRunning Then
            Exit Sub
        End If
        'muss angehalten worden sein
        If Ind = 0 Then
            Exit Sub
        End If

        Timer1.Interval = Interval
        Timer1.Start()           'Zeitgeber ein, startet mit intervall
        DemoIsRunning = True     'Flag auf aktiviert demo
        StopRequest = False      'Anhalteflag aus
        FirstStep = True         'merkmal für erster Schritt einer Vorführung

    End Sub


    Private Sub ZugZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZugZurück.Click

        'Es ist der Rücksetzbutton. Ist das Journal leer, so gibt es auch nichts zurückzusetzen
        If JournalInd = 0 Then
            MsgBox("Weiteres Rücksetzen nicht mehr möglich")
            Exit Sub
        End If

        'Wird er während der Vorführung angeklickt, wird die Anweisung ignoriert
        If DemoIsRunning Then
            Exit Sub
        End If

        'Für das Rücksetzen von Zügen werden die Werte umgeschrieben und der Zug wird vollzogen mit Zugzweig zur Rücksetzung
        Spalte = Journal(JournalInd).VonSpalte
        VonSpalte = Journal(JournalInd).NachSpalte
        VonZeile = Journal(JournalInd).NachZeile
        Zeile = Journal(JournalInd).VonZeile
        ' GoBack must be True only for this one call. Zug uses it to skip the jumped-cell check
        ' and the journal entry, and normal clicks rely on it being False again afterwards.
        GoBack = True
        Zug()
        GoBack = False
    End Sub

    'Gespeicherte Spiele kann man jederzeit wieder importieren und fortsetzen

    Private Sub Import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Import.Click

        Dim myformat As New BinaryFormatter
        Dim myfile As FileStream = Nothing
        Dim Index As Integer
        Dim Geladen(MaxJournalInd) As Bewegung   'erst nach vollständigem Lesen ins Journal
        Dim myOpenFileDialog As New OpenFileDialog()

        myformat.Binder = New SpielstandBinder()

        'Bei der Vorführung stoppen
        StopRequest = True

        'Dialogkonfiguration
        myOpenFileDialog.InitialDirectory = "C:\"
        ' Uses the same filter as Export, so exported files are offered here.
        myOpenFileDialog.Filter = "ebt files|*.ebt"
        myOpenFileDialog.FilterIndex = 1
        myOpenFileDialog.RestoreDirectory = True

        Try

            'Wenn eine Datei gewählt wurde
            If (myOpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK) Then
                'Öffnen des angeklickten Stream

                myfile = myOpenFileDialog.OpenFile
                If (myfile IsNot Nothing) Then

                    'Import des Spielstandes und der Spielerzüge
                    SaveJournalInd = myformat.Deserialize(myfile)
                    For Index = 1 To SaveJournalInd.Index
                        ' Geladen has slots 0 to 50 like Journal. A count above 50 raises an exception
                        ' here, which the Catch reports, and neither Journal nor the board is changed.
                        Geladen(Index) = myformat.Deserialize(myfile)
                    Next
                    myfile.Close() 'Datei freigeben
                    Journal = Geladen

                    'Es werden alle internen Werte auf Startwerte gesetzt
                    DemoIsRunning = False
                    Initialisieren() 'Spielfeld initialisieren

                    'Züge werden nachvollzogen, um den Spielstand herzustellen
                    For Index = 1 To SaveJournalInd.Index
                        VonSpalte = Journal(Index).VonSpalte
                        Spalte = Journal(Index).NachSpalte
                        VonZeile = Journal(Index).VonZeile
                        Zeile = Journal(Index).NachZeile

                        ' Each loaded move goes through the same checks as a click. A move that
                        ' fails shows its message and is not journaled, so JournalInd can end
                        ' below the stored count.
                        Zug()
                    Next
                    'Grafik neu rendern
                    DrawtoBuffer(grafx.Graphics)

                Else
                    MsgBox("Import: Keine Datei verfügbar")
                End If

            End If

        Catch ex As Exception
            MsgBox("Import: " & ex.Message)
        Finally
            If myfile IsNot Nothing Then myfile.Close() 'Datei freigeben
        End Try

    End Sub


    'Es wird auf einem externen Speichermedium ein Spielverlauf gespeichert, um ihn dann am nächsten Tag wieder einstellen zu können

    Private Sub Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Export.Click
        Dim myfilename As String
        Dim myformat As New BinaryFormatter
        Dim myfile As FileStream = Nothing
        Dim Index As Integer
        Dim mySaveFileDialog As New SaveFileDialog()

        'Demo anhalten
        StopRequest = True
        'Wenn Bewegungen aufgezeichnet sind, exportieren

        SaveJournalInd.Index = JournalInd 'Werte in Container speichern

        If JournalInd > 0 Then
            'Exportdialog einrichten
            mySaveFileDialog.InitialDirectory = "C:\"
            mySaveFileDialog.Filter = "ebt files|*.ebt"
            mySaveFileDialog.FilterIndex = 1
            mySaveFileDialog.DefaultExt = "ebt"

            Try
                'Speichern-Dialog starten
                If (mySaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK) Then

                    'Export ausführen
                    myfilename = mySaveFileDialog.FileName
                    If myfilename <> "" Then

                        'Öffnen der Datei zum Schreiben
                        myfile = New FileStream(myfilename, FileMode.Create)

                        'Speichern der Bewegungen

                        myformat.Serialize(myfile, SaveJournalInd)
                        ' Only Journal(1) to Journal(JournalInd) are written; entries left above
                        ' it by undo are dropped.
                        For Index = 1 To JournalInd
                            myformat.Serialize(myfile, Journal(Index))
                        Next
                        myfile.Close()
                    End If

                End If

            Catch ex As Exception
                MsgBox("Export: " & ex.Message)
            Finally
                If myfile IsNot Nothing Then myfile.Close()
            End Try
        Else
            MsgBox("Export:Keine gespeicherten Züge verfügbar!")
        End If

    End Sub

    'Eine kleine Nutzungsvereinbarung hat auch ihren Platz im Programm

    Private Sub NutzungsvereinbarungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NutzungsvereinbarungToolStripMenuItem.Click
        MsgBox("**** Nutzungsvereinbarung **** " & ControlChars.Lf & _
        "Das gestartete Programm mit dem Namen Steckhalma ist ein Produkt von FensaNix. " & _
        "Steckhalma ist Freeware. " & _
        "Änderungen des Programms und eine gewerbliche Nutzung sind untersagt. Alle Rechte an diesem " & _
        "Programm bleiben bei FensaNix. Die Nutzung erfolgt auf eigene Gefahr. FensaNix übernimmt keine " & _
        "Haftung für Schäden , die als Folge der Verwendung von Steckhalma entstehen. Wenn Sie dieser Vereinbarung nicht zustimmen, dürfen Sie das Programm nicht benutzen." & ControlChars.Lf & ControlChars.Lf & "FensaNix Musterstadt, 2011")
    End Sub

    'die Einführung wird dargeboten

    Private Sub EinführungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinführungToolStripMenuItem.Click
        MsgBox(" Bei Steckhalma ist das Ziel, durch Überspringen von Steinen, die dann entfernt " & _
        "werden, einen Zustand zu erreichen, bei dem nur noch ein Stein übrig ist. " & _
        "Es darf nur waagerecht und senkrecht gesprungen werden. " & _
        "Das Quellfeld und das Zielfeld werden mit der Maus durch Anklicken ausgewählt. " & _
        "Unzulässige Klicks werden gemeldet. Das Programm zeichnet alle Sprünge auf. " & _
        "Dieses Protokoll kann jederzeit auf einem externen Speichermedium gesichert werden. " & _
        "Hierzu wählt man im Menü DATEI die Funktion EXPORT. Im gleichen Menü kann der gesicherte Spielstand über die Funktion " & _
        "IMPORT wieder geladen werden. Ein Spielverlauf lässt sich deshalb jederzeit automatisch vorführen. " & _
        "Dazu muss im Menü BEARBEITEN die Funktion ZUGVORFÜHRUNG STARTEN gewählt werden. Das Zeitintervall " & _
        "zwischen zwei Zügen wird im gleichen Menü auf 3 oder 5 Sekunden eingestellt. Der Standardwert ist 2 Sekunden. " & _
        "Bei der automatischen Zugvorführung werden das Quellfeld mit einer roten und das Zielfeld mit einer grünen Ecke markiert. " & _
        "Nach einer automatischen Zugvorführung kann das Spiel normal weitergeführt werden. " & _
        "Ungewollte Spielzüge werden mit der Schaltfläche EIN ZUG ZURÜCK, die sich unterhalb der Spielfläche befindet, zurückgesetzt. " & _
        "Steckhalma ist ein altes Spiel, das unter diversen Namen existiert. Schauen Sie mal ins Internet." + vbLf + vbLf + _
        "Viel Spaß mit Steckhalma ")

    End Sub
End Class
