''' <summary>
''' Runs a pair-matching memory game on Form1. The constructor lays out twenty picture buttons in a
''' centred 4×5 grid, ustaw shuffles ten photo pairs into them and turns them face down, and klik
''' reveals cards two at a time. A mismatched pair costs 10 points and starts czas1, whose tick
''' handler opoznienie turns that pair back over. The shared flag czy_obrot blocks clicks while a
''' wrong pair is showing, and clicks do nothing until ustaw has run.
''' </summary>
Public Class plansza
    Dim przycisk(0 To 20) As Button
    ''' <summary>
    ''' Centres the 900-pixel-wide grid (five 170-pixel buttons with 10-pixel steps); a 1920-pixel
    ''' working area gives a margin of 510.
    ''' </summary>
    Dim marginesx As Integer = (Screen.PrimaryScreen.WorkingArea.Width - 900) / 2
    Dim marginesy As Integer = (Screen.PrimaryScreen.WorkingArea.Height - 720) / 2
    Dim los(0 To 20) As Integer
    Dim memfot(0 To 20) As Integer
    Dim memklik(0 To 2) As Integer
    Dim nrklik As Integer = 0
    Dim sciezka As String = CurDir() + "/foto"
    ''' <summary>
    ''' Each photo number appears exactly twice, so any permutation from losuj yields ten matching
    ''' pairs.
    ''' </summary>
    Dim pola() As Integer = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10}
    Dim stanbut(0 To 20) As Boolean
    Dim czas1 As New Timer
    Dim czas2 As New Timer
    Dim czy_obrot As Boolean = False
    Dim rozmiar As Integer = 170
    Dim punkty As Integer = 500

    Public Sub New()
        'Rysowanie planszy
        Dim licznik_foto As Integer = 1
        Dim pan As New Panel
        For i = 0 To 3
            For j = 0 To 4
                ' Buttons use indices 1 to 20, and button n shows card n-1 of memfot and stanbut;
                ' row 1, column 2 gives 5*1+3 = 8.
                przycisk(5 * i + (j + 1)) = New Button
                przycisk(5 * i + (j + 1)).Name = "p" & (5 * i + (j + 1))
                Dim x, y
                x = marginesx + j * (rozmiar + 10)
                y = marginesy + i * (rozmiar + 10)
                przycisk(5 * i + (j + 1)).Location = New Point(x, y)
                przycisk(5 * i + (j + 1)).Size = New Size(rozmiar, rozmiar)
                przycisk(5 * i + (j + 1)).Font = New Font("Times New Roman", 16, FontStyle.Bold)
                przycisk(5 * i + (j + 1)).BackColor = Color.Black
                przycisk(5 * i + (j + 1)).ForeColor = Color.Black

                przycisk(5 * i + (j + 1)).Image = Image.FromFile(sciezka + "/fot_" + licznik_foto.ToString + ".jpg")
                Form1.Controls.Add(przycisk(5 * i + (j + 1)))
                AddHandler przycisk(5 * i + (j + 1)).Click, AddressOf Me.klik
                If i = 3 And j = 4 Then Exit For
                licznik_foto += 1
                If licznik_foto > 10 Then licznik_foto = 1
            Next
        Next
        pan.Name = "pan1"
        pan.Location = New Point(marginesx - 20, marginesy - 20)
        pan.Size = New Size((rozmiar + 10) * 5 + 30, (rozmiar + 10) * 4 + 30)
        pan.BackColor = Color.Black
        pan.BorderStyle = BorderStyle.Fixed3D
        ' Added after the buttons, so it sits behind them as a black frame reaching 20 pixels
        ' beyond the grid on each side.
        Form1.Controls.Add(pan)
        ' Acts as a one-shot delay: opoznienie disables the timer on its first tick, so a wrong
        ' pair stays visible for 2.5 seconds.
        czas1.Interval = 2500
        czas1.Enabled = False
        AddHandler czas1.Tick, AddressOf Me.opoznienie
    End Sub
    Private Sub klik()
        Dim ii As Integer
        If czy_obrot = True Then
            For ii = 1 To 20
                If przycisk(ii).Focused = True Then
                    ' Face-up cards, including the first card of the current pair, are ignored, so
                    ' clicking one card twice never forms a pair.
                    If stanbut(ii - 1) = False Then
                        przycisk(ii).Image.Dispose()
                        przycisk(ii).Image = Image.FromFile(sciezka + "/fot_" + memfot(ii - 1).ToString() + ".jpg")
                        stanbut(ii - 1) = True
                        memklik(nrklik) = (ii - 1)
                        nrklik += 1
                        If nrklik = 2 Then
                            ' A matching pair stays revealed; a mismatch is marked face down at
                            ' once but keeps its photos until the timer tick, while czy_obrot
                            ' blocks clicks.
                            If memfot(memklik(0)) <> memfot(memklik(1)) Then
                                punkty -= 10
                                Form1.Label2.Text = punkty.ToString
                                czy_obrot = False
                                czas1.Enabled = True
                                stanbut(memklik(0)) = False
                                stanbut(memklik(1)) = False
                            End If
                            nrklik = 0
                        End If
                    Else
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub
    Private Sub losuj()
        Dim liczba As Integer
        Dim graniczna As Integer
        Dim ii, jj As Integer
        Dim poprawnosc_liczby As Boolean
        graniczna = 19
        poprawnosc_liczby = True
        Randomize()
        ii = 0

        For jj = 0 To 19
            los(jj) = -1
        Next

        ' Rejection sampling: draws 0 to 19 until each value has appeared once, giving a random
        ' permutation in los; the -1 fill keeps the search over all 20 slots from matching a real
        ' value.
        Do
            'dla kazdej z wygenerowanych liczb
            liczba = Int(Rnd() * 20)

            For jj = 0 To graniczna
                If los(jj) = liczba Then
                    poprawnosc_liczby = False
                    Exit For
                End If
            Next

            If poprawnosc_liczby = True Then
                los(ii) = liczba
                ii += 1
            End If

            'ustaw flage
            poprawnosc_liczby = True

            If ii > 19 Then Exit Do
        Loop
    End Sub
    Sub ustaw()
        losuj()
        For ii = 0 To 19
            memfot(ii) = pola(los(ii))
            stanbut(ii) = False
        Next
        For ii = 0 To 19
            ' Disposing the old image before loading the next releases the file Image.FromFile
            ' held open.
            przycisk(ii + 1).Image.Dispose()
            przycisk(ii + 1).Image = Image.FromFile(sciezka + "/tlo.jpg")
        Next
        punkty = 500
        nrklik = 0
        czas1.Enabled = False
        Form1.Label2.Text = "500"
        czy_obrot = True
        ' Easy level shows every photo face up, but stanbut stays False, so each card still counts
        ' when clicked and a mismatch hides it.
        If Form1.ŁatwyToolStripMenuItem.Checked Then
            For ii = 0 To 19
                przycisk(ii + 1).Image.Dispose()
                przycisk(ii + 1).Image = Image.FromFile(sciezka + "/fot_" + memfot(ii).ToString() + ".jpg")
            Next
        End If
    End Sub
    Sub opoznienie()
        czas1.Enabled = False
        ' memklik still holds the mismatched pair, since no click is accepted between the mismatch
        ' and this tick.
        przycisk(memklik(0) + 1).Image.Dispose()
        przycisk(memklik(0) + 1).Image = Image.FromFile(sciezka + "/tlo.jpg")
        przycisk(memklik(1) + 1).Image.Dispose()
        przycisk(memklik(1) + 1).Image = Image.FromFile(sciezka + "/tlo.jpg")
        czy_obrot = True
    End Sub
End Class
