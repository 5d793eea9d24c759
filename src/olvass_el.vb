''' <summary>
''' The read-me window of the Súgó menu. Its text is in the box from the start, so that the
''' menu's Select(0, 0) finds it.
''' </summary>
Public Class olvass_el

    ''' <summary>
    ''' The text is set in the constructor, right after InitializeComponent, so it is already there
    ''' before the form is first shown.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Each paragraph ends in two vbNewLine, leaving one blank line between paragraphs; the
        ' breaks only show if the box is multiline.
        TextBox1.Text = "Szinkronizálás" & vbNewLine & vbNewLine & _
            "Feladatok: fájlok és mappák csoportjai. A kijelölt feladatokat és programmentéseket a Másolás egy választott mappába másolja, a Becsomagolás a választott formátumban (zip, 7z, gzip, bzip2, tar) becsomagolja, az FTP és az SFTP mentés a beállított kiszolgálóra tölti fel." & vbNewLine & vbNewLine & _
            "Kiterjesztési szűrés: bekapcsolva csak a kijelölt kiterjesztésű fájlok kerülnek át, például *.pdf vagy *.tex;*.bib;" & vbNewLine & vbNewLine & _
            "Kicsomagolás: a kijelölt bejegyzések tömörített fájljait a választott mappába bontja ki." & vbNewLine & vbNewLine & _
            "Szinkronizálás: két mappát hasonlít össze, és a nyilak szerint átmásolja a fájlokat." & vbNewLine & vbNewLine & _
            "Időzítés: a beállított időpontban vagy gyakorisággal magától elvégzi a mentést." & vbNewLine & vbNewLine & _
            "Fájl küldés: bejelentkezés után fájlokat és mappákat küldhet a többi felhasználónak; az érkező fájlokat a program jelzi és letölti." & vbNewLine & vbNewLine & _
            "A beállítások a program mappájában, a szinkronizal.skr fájlban vannak."
    End Sub
End Class
