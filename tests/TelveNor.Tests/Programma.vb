Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: starts TelveNor as its Main does (My.Application.Run) on a window thread of its
''' own, answers its message boxes, folder dialog and splash, and finds and clicks its controls.
''' </summary>
Friend NotInheritable Class Programma
    Implements IDisposable

    Public ReadOnly Meldingen As New Concurrent.ConcurrentQueue(Of String)
    Public ReadOnly Antwoorden As New Concurrent.ConcurrentQueue(Of String)
    Public MapKeuze As String
    Public SplashGezien, Gestart, Klaar As Boolean
    Public Hoofd As Frm_Main
    ' Every dialog met: Mono keeps Modal set until its ShowDialog has returned.
    Private ReadOnly Dialogen As New List(Of Form)

    ''' <summary>Default settings, a new empty recordings folder (set unless told not to); returns the folder.</summary>
    Public Shared Function Schoon(Optional metMap As Boolean = True) As String
        My.Settings.Reset()
        Settings2.flgRecord = False
        Settings2.Rec = False
        Settings2.LogDir = String.Empty
        Dim map As String = Path.Combine(Path.GetTempPath(), "telvenor-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(map)
        If metMap Then My.Settings.LogDir = map
        My.Settings.Save()
        Return map
    End Function

    ''' <summary>Plans these hours on every day of the week (all others off) and saves.</summary>
    Public Shared Sub Plan(ParamArray uren() As Integer)
        For Each dag In {"Zondag", "Maandag", "Dinsdag", "Woensdag", "Donderdag", "Vrijdag", "Zaterdag"}
            Dim lijst As New Specialized.StringCollection
            lijst.AddRange(Enumerable.Range(0, 24).Select(Function(uur) If(uren.Contains(uur), "1", "0")).ToArray())
            My.Settings.Item(dag) = lijst
        Next
        My.Settings.Save()
    End Sub

    ''' <summary>LogDir\yyyy-MM-dd_HH.mp3 of this hour in a folder.</summary>
    Public Shared Function UurBestand(map As String) As String
        Return Path.Combine(map, Now.ToString("yyyy-MM-dd_HH") & ".mp3")
    End Function

    ''' <summary>Bitrate (kbit/s) and sample rate of an MPEG-1 layer III file's first frame, after its ID3v2 tag.</summary>
    Public Shared Function Mp3Kop(bestand As String) As Tuple(Of Integer, Integer)
        Dim b As Byte() = File.ReadAllBytes(bestand)
        Dim i As Integer = If(b(0) = &H49 AndAlso b(1) = &H44 AndAlso b(2) = &H33, 10 + (b(6) << 21 Or b(7) << 14 Or b(8) << 7 Or b(9)), 0)
        Assert.True(b(i) = &HFF AndAlso (b(i + 1) And &HFE) = &HFA, "no MPEG-1 layer III frame")
        Return Tuple.Create({0, 32, 40, 48, 56, 64, 80, 96, 112, 128, 160, 192, 224, 256, 320}(b(i + 2) >> 4), {44100, 48000, 32000}((b(i + 2) >> 2) And 3))
    End Function

    ''' <summary>Starts recording this hour with the Record button.</summary>
    Public Sub NeemOp()
        Klik("cmdRecord")
        WachtOp(Function() Settings2.flgRecord)
    End Sub

    ''' <summary>A control of an open dialog, by name.</summary>
    Public Function Deel(Of T As Control)(dialoog As Form, naam As String) As T
        Return Ui(Function() CType(Alle(dialoog).First(Function(c) c.Name = naam), T))
    End Function

    Public Function Tekst(naam As String) As String
        Return Ui(Function() CStr(Vind(naam).Text))
    End Function

    ''' <summary>The colour of the record light.</summary>
    Public Function Licht() As Color
        Return Ui(Function() CType(Hoofd.PB_RecLight.Image, Bitmap).GetPixel(0, 0))
    End Function

    ' One window thread for every run: Application.Exit ends the message loop of the first one.
    Private Shared ReadOnly Rij As New Concurrent.BlockingCollection(Of Programma)
    Private Shared ReadOnly Venster As Thread = StartVenster()

    Private Shared Function StartVenster() As Thread
        Dim draad As New Thread(Sub()
                                    For Each p As Programma In Rij.GetConsumingEnumerable()
                                        p.Draai()
                                    Next
                                End Sub) With {.IsBackground = True}
        draad.SetApartmentState(ApartmentState.STA)
        draad.Start()
        Return draad
    End Function

    Public Sub New(Optional wacht As Boolean = True)
        Rij.Add(Me)
        If wacht Then WachtOp(Function() Gestart)
    End Sub

    Private Sub Draai()
        Dim klok As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler klok.Tick, AddressOf Kijk
        klok.Start()
        Try
            Call New My.MyApplication().Run(New String() {})
        Finally
            klok.Dispose()
            Klaar = True
        End Try
    End Sub

    Private Sub Kijk(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If f.Modal AndAlso Not Dialogen.Contains(f) Then Dialogen.Add(f)
            If TypeOf f Is Zalraren_Splash AndAlso f.Visible Then
                SplashGezien = True
                If Hoofd Is Nothing Then
                    Hoofd = CType(f.Owner, Frm_Main)
                    AddHandler Hoofd.Shown, Sub() Gestart = True
                End If
                f.DialogResult = DialogResult.OK
            ElseIf f.GetType().Name = "MessageBoxForm" Then
                Meldingen.Enqueue(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                Dim knop As String = Nothing
                Antwoorden.TryDequeue(knop)
                KlikKnop(f, knop)
            ElseIf f.Text = "Browse For Folder" Then
                If MapKeuze IsNot Nothing Then My.Forms.Frm_Main.FolderBrowserDialog1.SelectedPath = MapKeuze
                KlikKnop(f, If(MapKeuze Is Nothing, "Cancel", "OK"))
            End If
        Next
    End Sub

    ''' <summary>Clicks the button with this text on a form, or its first button.</summary>
    Public Shared Sub KlikKnop(f As Control, tekst As String)
        Dim knoppen = Alle(f).OfType(Of Button)()
        knoppen.First(Function(b) tekst Is Nothing OrElse b.Text.Replace("&", "") = tekst).PerformClick()
    End Sub

    Public Shared Function Alle(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(k) {k}.Concat(Alle(k)))
    End Function

    ''' <summary>The control (or File-menu entry) of a ribbon item, by its Name or Text.</summary>
    Public Function Vind(naam As String) As Object
        Return Ui(Function()
                      Dim c As Object = Alle(Hoofd).FirstOrDefault(Function(k) k.Name = naam OrElse k.Text = naam)
                      If c Is Nothing Then c = Alle(Hoofd).OfType(Of ToolStrip)().SelectMany(Function(s) MenuItems(s.Items)).FirstOrDefault(Function(m) m.Name = naam)
                      Return c
                  End Function)
    End Function

    Private Shared Function MenuItems(items As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        Return items.Cast(Of ToolStripItem)().SelectMany(Function(i) {i}.Concat(If(TypeOf i Is ToolStripDropDownItem, MenuItems(CType(i, ToolStripDropDownItem).DropDownItems), {})))
    End Function

    ''' <summary>Clicks a ribbon item (button, toggle or File-menu entry) without waiting for what it opens.</summary>
    Public Sub Klik(naam As String)
        Dim c As Object = Vind(naam)
        Assert.NotNull(c)
        Hoofd.BeginInvoke(Sub() c.PerformClick())
    End Sub

    Public Function Ui(Of T)(f As Func(Of T)) As T
        Return CType(Hoofd.Invoke(f), T)
    End Function

    Public Sub Ui(a As Action)
        Hoofd.Invoke(a)
    End Sub

    Public Shared Sub WachtOp(voorwaarde As Func(Of Boolean), Optional seconden As Integer = 20)
        Dim klok = Diagnostics.Stopwatch.StartNew()
        While Not voorwaarde()
            If klok.Elapsed.TotalSeconds > seconden Then Throw New TimeoutException()
            Thread.Sleep(50)
        End While
    End Sub

    ''' <summary>The next message box text, waiting for it.</summary>
    Public Function Melding() As String
        Dim tekst As String = Nothing
        WachtOp(Function() Meldingen.TryDequeue(tekst))
        Return tekst
    End Function

    ''' <summary>An open dialog of this type, waiting for it.</summary>
    Public Function Dialoog(Of T As Form)() As T
        Dim f As T = Nothing
        WachtOp(Function()
                    f = Ui(Function() Application.OpenForms.OfType(Of T)().FirstOrDefault())
                    Return f IsNot Nothing
                End Function)
        Ui(Sub() Dialogen.Add(f))
        Return f
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Klaar AndAlso Hoofd IsNot Nothing Then WachtOp(Function() Ui(AddressOf Sluit))
        WachtOp(Function() Klaar)
    End Sub

    ''' <summary>Closes the main window once no dialog's loop runs: Mono would lose the program's end inside one.
    ''' A dialog that a failed test left open is closed first.</summary>
    Private Function Sluit() As Boolean
        Dim open = Dialogen.Where(Function(f) f.Modal AndAlso Not f.IsDisposed).ToArray()
        For Each f In open.Where(Function(d) d.Visible AndAlso d.DialogResult = DialogResult.None)
            f.DialogResult = DialogResult.Cancel
            f.Close()
        Next
        If open.Length > 0 Then
            ' A dialog's loop looks at its form only after a window message, and a call from here is none.
            Hoofd.Invalidate()
            Return False
        End If
        Hoofd.Nfi.Visible = False
        Hoofd.AudioSoundRecorder1.Stop()
        Settings2.flgRecord = False
        Hoofd.Timer1.Enabled = False
        Hoofd.Close()
        Return True
    End Function
End Class
