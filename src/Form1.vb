''' <summary>
''' Hosts the memory-game board: loading the form creates a plansza, which places its own controls
''' on this form, and the menu items start a round, quit, or choose a difficulty level.
''' </summary>
Public Class Form1

    Dim gra As plansza
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gra = New plansza
    End Sub

    Private Sub ZamknijToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZamknijToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub StartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartToolStripMenuItem.Click
        gra.ustaw()
    End Sub

    ''' <summary>
    ''' When this item ends up checked, the other level item is unchecked, so the two are never both
    ''' checked by these handlers; ustaw reads only the Łatwy item.
    ''' </summary>
    Private Sub ŁatwyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ŁatwyToolStripMenuItem.Click
        If ŁatwyToolStripMenuItem.Checked Then
            TrudnyToolStripMenuItem.Checked = False
        End If
    End Sub

    Private Sub TrudnyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrudnyToolStripMenuItem.Click
        If TrudnyToolStripMenuItem.Checked Then
            ŁatwyToolStripMenuItem.Checked = False
        End If
    End Sub
End Class
