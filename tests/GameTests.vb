' Plays the game through the default instance Form1 that plansza draws on, from the test output
' folder, which holds the program's foto/.
Public Class GameTests

    <Fact>
    Public Sub StartOpensForm1WithTwentyCards()
        NaOknie(Sub(okno)
                    Assert.Same(okno, New Program().GlowneOkno())
                    Assert.Equal(20, okno.Controls.OfType(Of Button)().Count())
                End Sub)
    End Sub

    <Fact>
    Public Sub StartTurnsAllCardsDownAndEasyModeShowsEachPictureTwice()
        NaOknie(Sub(okno)
                    okno.StartToolStripMenuItem.PerformClick()
                    Kliknij(okno, 1)
                    okno.StartToolStripMenuItem.PerformClick()
                    Assert.Equal(Enumerable.Repeat(Plik("tlo"), 20), Twarze(okno))
                    Assert.Equal("500", okno.Label2.Text)

                    okno.ŁatwyToolStripMenuItem.PerformClick()
                    okno.StartToolStripMenuItem.PerformClick()
                    Dim odkryte = Twarze(okno)
                    Assert.All(Enumerable.Range(1, 10).Select(Function(n) Plik("fot_" & n)), Sub(g) Assert.Equal(2, odkryte.Count(Function(t) t = g)))
                    ' The card turned before Start must not pair with a card of the new board.
                    Dim inna = Array.FindIndex(odkryte, Function(t) t <> odkryte(0)) + 1
                    Kliknij(okno, inna)
                    Assert.Equal("500", okno.Label2.Text)

                    ' Start while a wrong pair (inna, 1) waits to turn back: the old timer must not hide a new card.
                    Kliknij(okno, 1)
                    okno.StartToolStripMenuItem.PerformClick()
                    Dim pierwsza = Szarosc(Karta(okno, 1).Image)
                    Kliknij(okno, 1)
                    Czekaj(3, Function() Szarosc(Karta(okno, 1).Image) <> pierwsza)
                    Assert.Equal(pierwsza, Szarosc(Karta(okno, 1).Image))
                End Sub)
    End Sub

    <Fact>
    Public Sub PairStaysUpAndWrongPairCostsTenAndTurnsBack()
        NaOknie(Sub(okno)
                    okno.ŁatwyToolStripMenuItem.PerformClick()
                    okno.StartToolStripMenuItem.PerformClick()
                    Dim odkryte = Twarze(okno)
                    Dim para = Array.LastIndexOf(odkryte, odkryte(0)) + 1
                    Kliknij(okno, 1)
                    Kliknij(okno, para)
                    Assert.Equal("500", okno.Label2.Text)

                    Dim inne = Enumerable.Range(1, 20).Where(Function(k) odkryte(k - 1) <> odkryte(0))
                    Dim c = inne.First()
                    Dim d = inne.First(Function(k) odkryte(k - 1) <> odkryte(c - 1))
                    Kliknij(okno, c)
                    Kliknij(okno, d)
                    Assert.Equal("490", okno.Label2.Text)
                    Assert.Equal(odkryte(c - 1), Szarosc(Karta(okno, c).Image))

                    Dim tlo = Plik("tlo")
                    Czekaj(6, Function() Szarosc(Karta(okno, d).Image) = tlo)
                    Assert.Equal(New Integer() {odkryte(0), odkryte(0), tlo, tlo},
                                 {1, para, c, d}.Select(Function(k) Szarosc(Karta(okno, k).Image)))
                End Sub)
    End Sub

    <Fact>
    Public Sub TrybGryTicksOneModeAndUnticksTheOther()
        NaOknie(Sub(okno)
                    okno.ŁatwyToolStripMenuItem.PerformClick()
                    Assert.True(okno.ŁatwyToolStripMenuItem.Checked)
                    Assert.False(okno.TrudnyToolStripMenuItem.Checked)
                    okno.TrudnyToolStripMenuItem.PerformClick()
                    Assert.True(okno.TrudnyToolStripMenuItem.Checked)
                    Assert.False(okno.ŁatwyToolStripMenuItem.Checked)
                End Sub)
    End Sub

    <Fact>
    Public Sub ZamknijClosesTheMainWindow()
        NaOknie(Sub(okno)
                    okno.ZamknijToolStripMenuItem.PerformClick()
                    Assert.True(okno.IsDisposed)
                End Sub)
    End Sub

    ''' <summary>The program's own start, with its protected main form in reach.</summary>
    Private Class Program
        Inherits WindowsApplication1.My.MyApplication

        Function GlowneOkno() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    ''' <summary>Shows this thread's Form1, which loads the board, and disposes of it after the test.</summary>
    Private Shared Sub NaOknie(test As Action(Of WindowsApplication1.Form1))
        ChDir(AppDomain.CurrentDomain.BaseDirectory)
        Dim okno = WindowsApplication1.My.Forms.Form1
        Try
            okno.Show()
            test(okno)
        Finally
            okno.Dispose()
        End Try
    End Sub

    ''' <summary>Lets the form's timers run until the condition holds or the seconds pass.</summary>
    Private Shared Sub Czekaj(sekundy As Integer, warunek As Func(Of Boolean))
        Dim koniec = DateTime.Now.AddSeconds(sekundy)
        Do Until warunek() OrElse DateTime.Now > koniec
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Private Shared Function Karta(okno As Form, k As Integer) As Button
        Return DirectCast(okno.Controls("p" & k), Button)
    End Function

    ''' <summary>klik finds the clicked card by focus.</summary>
    Private Shared Sub Kliknij(okno As Form, k As Integer)
        Karta(okno, k).Focus()
        Karta(okno, k).PerformClick()
    End Sub

    ''' <summary>Each placeholder picture is one flat grey, so its grey tells which it is.</summary>
    Private Shared Function Szarosc(obraz As Image) As Integer
        Return DirectCast(obraz, Bitmap).GetPixel(85, 85).R
    End Function

    Private Shared Function Plik(nazwa As String) As Integer
        Using obraz = Image.FromFile("foto/" & nazwa & ".jpg")
            Return Szarosc(obraz)
        End Using
    End Function

    Private Shared Function Twarze(okno As Form) As Integer()
        Return Enumerable.Range(1, 20).Select(Function(k) Szarosc(Karta(okno, k).Image)).ToArray()
    End Function
End Class
