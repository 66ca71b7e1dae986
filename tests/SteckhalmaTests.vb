Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' Drives the real Steckhalma form as a player does: its menu items and board buttons are clicked
''' with PerformClick, and the modal message boxes and file dialogs that a click opens are answered
''' from a timer, which ticks inside their modal loop.
''' </summary>
Public Class SteckhalmaTests
    Implements IDisposable

    Private ReadOnly Spiel As New Global.Steckhalma.Steckhalma()
    Private ReadOnly Meldungen As New List(Of String)
    Private ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private DateiName As String  'Antwort für den nächsten Dateidialog

    Public Sub New()
        Directory.CreateDirectory(Ordner)
        ' Show is needed because a control's Visible reads false while its form is hidden, so
        ' without it every visibility assertion would fail.
        Spiel.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Spiel.Dispose()
        ' The recursive delete also removes every file the export and import tests wrote into the
        ' folder.
        Directory.Delete(Ordner, True)
    End Sub

    ' Clicks a menu item or button and returns the messages that the click showed.
    Private Function Klick(ByVal item As Object) As String
        ' Clearing first makes each call return only the messages of its own click.
        Meldungen.Clear()
        ' This Windows Forms timer ticks through the message loop, including the modal loop of a
        ' message box or file dialog, so Antworten runs while PerformClick is still blocked;
        ' disposing it afterwards stops ticks from reaching later clicks.
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, AddressOf Antworten
            t.Start()
            ' item is late-bound, so menu items and buttons both pass.
            item.PerformClick()
        End Using
        ' No message gives an empty string, which the tests use to mean the click was accepted.
        Return String.Join(" | ", Meldungen)
    End Function

    Private Function Zug(ByVal von As Button, ByVal nach As Button) As String
        ' Both clicks' messages are joined and trimmed, so a refusal at either click returns just
        ' its text; for example "" & " " & "Ungültiger Zug" becomes "Ungültiger Zug".
        Return (Klick(von) & " " & Klick(nach)).Trim()
    End Function

    ' A message box is closed and its text kept; a file dialog gets DateiName and is confirmed.
    Private Sub Antworten(ByVal sender As Object, ByVal e As EventArgs)
        ' The list is copied first because closing a form changes OpenForms during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f Is Spiel OrElse Not f.Visible Then Continue For
            ' A message box is told apart by its private instance field msgbox_text; GetField
            ' returns Nothing for any other form, and that form is then handled as a file dialog.
            Dim text = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            If text IsNot Nothing Then
                Meldungen.Add(text.GetValue(f))
                f.Close()
            Else
                ' The editable combo box, found among nested controls, is the file name box; First
                ' throws if the dialog has none.
                Alle(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = DateiName
                f.AcceptButton.PerformClick()
            End If
        Next
    End Sub

    Private Function Alle(ByVal c As Control) As IEnumerable(Of Control)
        ' The recursion yields each control's descendants before the control itself, so controls
        ' inside panels are found too.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(k) Alle(k).Concat({k}))
    End Function

    ' The cells whose button shows a peg, by their row and column.
    Private Function Steine() As String
        ' The top-left pixel of the peg image is the reference colour.
        Dim stein = Farbe(Global.Steckhalma.My.Resources.stein)
        ' The undo button is skipped because it is also a Button on the form. Substring(6) drops
        ' "Button", so Button24 gives "24". Buttons follow the order of the form's Controls
        ' collection, so two results compare as plain strings.
        Return String.Join(" ", From b In Spiel.Controls.OfType(Of Button)()
                                Where b IsNot Spiel.ZugZurück AndAlso Farbe(b.BackgroundImage) = stein
                                Select b.Name.Substring(6))
    End Function

    Private Shared Function Farbe(ByVal bild As Image) As Integer
        ' The colour is read from pixel (0,0) as an ARGB integer; CType throws if the image is not
        ' a Bitmap.
        Return CType(bild, Bitmap).GetPixel(0, 0).ToArgb()
    End Function

    Private Sub Warten(ByVal bis As Func(Of Boolean))
        Dim ende = Date.Now.AddSeconds(30)
        ' DoEvents lets the replay timer tick on this thread while the loop polls, for at most 30
        ' seconds.
        Do Until bis() OrElse Date.Now > ende
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        ' The condition is checked again so that a timeout fails the test.
        Assert.True(bis())
    End Sub

    Private Sub ZweiZüge()
        Klick(Spiel.NeuesSpiel)
        ' The first jump goes from 24 over 34 to 44. The second goes from 54 back over 44 to 34,
        ' which records two moves.
        Zug(Spiel.Button24, Spiel.Button44)
        Zug(Spiel.Button54, Spiel.Button34)
    End Sub

    <Fact>
    Public Sub StartScreenHidesBoardUndoAndCounter()
        Assert.False(Spiel.Button44.Visible)
        Assert.False(Spiel.Button13.Visible)
        Assert.False(Spiel.ZugZurück.Visible)
        Assert.False(Spiel.TextBox1.Visible)
    End Sub

    <Fact>
    Public Sub NeuesSpielSetsUp32PegsAroundEmptyCentre()
        Klick(Spiel.NeuesSpiel)
        Assert.True(Spiel.Button44.Visible)
        ' The board has 33 cells; all but the centre hold a peg, giving 32.
        Assert.Equal(32, Steine().Split(" "c).Length)
        Assert.DoesNotContain("44", Steine().Split(" "c))
        Assert.Equal("0", Spiel.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub JumpEmptiesOriginAndJumpedCellAndFillsTarget()
        Klick(Spiel.NeuesSpiel)
        Assert.Equal("", Zug(Spiel.Button24, Spiel.Button44))
        Dim belegt = Steine().Split(" "c)
        Assert.DoesNotContain("24", belegt)
        Assert.DoesNotContain("34", belegt)
        Assert.Contains("44", belegt)
        Assert.Equal("1", Spiel.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub EinZugZurückRestoresPositionBeforeJump()
        Klick(Spiel.NeuesSpiel)
        Dim vorher = Steine()
        Zug(Spiel.Button24, Spiel.Button44)
        Klick(Spiel.ZugZurück)
        Assert.Equal(vorher, Steine())
        Assert.Equal("0", Spiel.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub ExportThenImportRestoresGame()
        ZweiZüge()
        Dim stand = Steine()
        DateiName = Path.Combine(Ordner, "spiel.ebt")
        Assert.Equal("", Klick(Spiel.Export))
        ' Starting a new game in between means only the import can bring back the saved position.
        Klick(Spiel.NeuesSpiel)
        Assert.Equal("", Klick(Spiel.Import))
        Assert.Equal(stand, Steine())
        Assert.Equal("2", Spiel.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub ReplayMarksEachMoveAndEndsWithRecordedPosition()
        ZweiZüge()
        Dim stand = Steine()
        ' Starting the replay first resets the counter to 0.
        Klick(Spiel.ZugvorführungStart)
        Assert.Equal("0", Spiel.TextBox1.Text)
        Dim rot = Farbe(Global.Steckhalma.My.Resources.steinred)
        Dim grün = Farbe(Global.Steckhalma.My.Resources.stein2green)
        ' In the first replayed move, origin 24 turns red and target 44 turns green.
        Warten(Function() Farbe(Spiel.Button24.BackgroundImage) = rot AndAlso Farbe(Spiel.Button44.BackgroundImage) = grün)
        ' The replay timer switching itself off marks the end of the replay.
        Warten(Function() Not Spiel.Timer1.Enabled)
        Assert.Equal(stand, Steine())
        Assert.Equal("2", Spiel.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub HaltStopsAfterWholeMoveAndFortsetzenFinishes()
        ZweiZüge()
        Dim stand = Steine()
        Klick(Spiel.ZugvorführungStart)
        ' Halt comes straight after Start, yet the current move still finishes: the counter reads
        ' 1 and 44 is occupied.
        Klick(Spiel.ZugvorführungHalt)
        Warten(Function() Not Spiel.Timer1.Enabled)
        Assert.Equal("1", Spiel.TextBox1.Text)
        Assert.Contains("44", Steine().Split(" "c))
        Klick(Spiel.ZugvorführungFortsetzen)
        Warten(Function() Not Spiel.Timer1.Enabled)
        Assert.Equal(stand, Steine())
        Assert.Equal("2", Spiel.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub IntervalMenuSetsReplayTimer()
        ZweiZüge()
        Klick(Spiel.Sekunden3)
        Klick(Spiel.ZugvorführungStart)
        Assert.Equal(3000, Spiel.Timer1.Interval)
        ' Changing the interval while the replay runs takes effect immediately, and the timer
        ' stays on.
        Klick(Spiel.Sekunden5)
        Assert.Equal(5000, Spiel.Timer1.Interval)
        Assert.True(Spiel.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub HilfeShowsAgreementAndIntroduction()
        Assert.StartsWith("**** Nutzungsvereinbarung ****", Klick(Spiel.NutzungsvereinbarungToolStripMenuItem))
        Assert.StartsWith(" Bei Steckhalma ist das Ziel", Klick(Spiel.EinführungToolStripMenuItem))
    End Sub

    <Fact>
    Public Sub BeendenClosesWindow()
        Klick(Spiel.Beenden)
        Assert.True(Spiel.IsDisposed)
    End Sub

    <Fact>
    Public Sub RefusedMovesShowTheirMessageAndChangeNothing()
        Klick(Spiel.NeuesSpiel)
        Zug(Spiel.Button24, Spiel.Button44)
        Dim stand = Steine()
        ' After 24 jumped to 44, cells 24 and 34 are empty. 14 to 25 is diagonal, 14 to 24 is one
        ' step, 33 still holds a peg, and 14 to 34 would jump the empty 24.
        Assert.Equal("Gewähltes Ausgangsfeld ist leer!", Klick(Spiel.Button24))
        Assert.Equal("Ungültiger Zug", Zug(Spiel.Button14, Spiel.Button25))
        Assert.Equal("Falsche Schrittweite", Zug(Spiel.Button14, Spiel.Button24))
        Assert.Equal("Zielfeld ist besetzt", Zug(Spiel.Button13, Spiel.Button33))
        Assert.Equal("Kein Sprung erlaubt. Zwischenfeld ist leer!", Zug(Spiel.Button14, Spiel.Button34))
        Assert.Equal(stand, Steine())
        Assert.Equal("1", Spiel.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub ActionsWithoutMovesSayThereAreNone()
        Klick(Spiel.NeuesSpiel)
        ' A fresh game has no recorded moves to undo, export or replay.
        Assert.Equal("Weiteres Rücksetzen nicht mehr möglich", Klick(Spiel.ZugZurück))
        Assert.Equal("Export:Keine gespeicherten Züge verfügbar!", Klick(Spiel.Export))
        Assert.Equal("Keine gespeicherten Züge verfügbar", Klick(Spiel.ZugvorführungStart))
        Assert.False(Spiel.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub ImportOfAnotherTypeIsRefused()
        Klick(Spiel.NeuesSpiel)
        Zug(Spiel.Button24, Spiel.Button44)
        Dim stand = Steine()
        DateiName = Path.Combine(Ordner, "fremd.ebt")
        Using datei = File.Create(DateiName)
            ' The file holds a serialized System.Version instead of a game, and the refusal
            ' message names that type.
            Call New BinaryFormatter().Serialize(datei, New Version(1, 0))
        End Using
        Assert.Equal("Import: Unzulässiger Datentyp: System.Version", Klick(Spiel.Import))
        Assert.Equal(stand, Steine())
        Assert.Equal("1", Spiel.TextBox1.Text)
    End Sub
End Class
