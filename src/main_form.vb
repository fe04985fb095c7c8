' Edits the command aliases in the CAD program's .pgp alias file through two grids. On load, the
' form follows the registry chain under software\autodesk to the current profile's support folder.
' It reads acad.pgp or aclt.pgp in code page 1250 and splits the text at the user-defined-aliases
' marker. The user aliases fill DataGridView1, and a fixed command table fills DataGridView2,
' whose alias column is then taken from a second marked section. Saving rebuilds the whole file
' from text kept at load time plus both grids, and overwrites the same path, so it relies on
' fields the Load handler set.
Imports Microsoft.Win32
Imports System.IO
Imports System.Text
Imports System.ComponentModel

Public Class main_form
    ''' <summary>
    ''' Pieces of the file split at the section marker; the Load handler reads indexes 0, 1 and 2,
    ''' so the marker must occur at least twice.
    ''' </summary>
    Dim acadpgp() As String
    ''' <summary>
    ''' Text before the first marker and between the two markers; save writes both back unchanged,
    ''' with the marker after each.
    ''' </summary>
    Dim acadpgp_part1, acadpgp_part2 As String
    ''' <summary>
    ''' Reused as row indexes by several handlers; each loop resets them before use.
    ''' </summary>
    Dim counter, counter2 As Integer
    Dim acad_shortcuts() As String
    Dim madzicad_shortcuts() As String
    Dim file As String
    Dim user_defined_acadpgp() As String
    Dim temp() As String
    Dim acadpgp_to_save As String
    ''' <summary>
    ''' Holds each registry value in turn and ends as the support folder path with a trailing
    ''' backslash; save reuses it to build the output path.
    ''' </summary>
    Dim key_value As String
    Dim key_name As String
    ''' <summary>
    ''' Whichever marker text split the file (English or Polish); save writes it back in the same
    ''' places and uses it to pick the header comment block.
    ''' </summary>
    Dim acad_lang As String
    ''' <summary>
    ''' File name found on load (acad.pgp or aclt.pgp), so save writes back to the file that was
    ''' read.
    ''' </summary>
    Dim acad_pgp_filename As String
    ''' <summary>
    ''' Upper bounds 1 and 97 give two rows of 98 slots: row 0 holds command names and row 1 their
    ''' descriptions, and the Load handler fills slots 0 to 96.
    ''' </summary>
    Dim opisy_funkcji(1, 97) As String
    ''' <summary>
    ''' Match flag for the search loop that puts stored aliases into DataGridView2.
    ''' </summary>
    Dim test As Boolean
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each registry step reads the value that names the next subkey: curprod, then curver
        ' twice, then RoamableRootFolder. GetValue returns Nothing if a key or value is absent,
        ' and that Nothing is simply concatenated into the path.
        key_value = My.Computer.Registry.GetValue("hkey_current_user\software\autodesk", "curprod", Nothing)
        key_name = "hkey_current_user\software\autodesk\" & key_value
        key_value = My.Computer.Registry.GetValue(key_name, "curver", Nothing)
        key_name = key_name & "\" & key_value
        key_value = My.Computer.Registry.GetValue(key_name, "curver", Nothing)
        key_name = key_name & "\" & key_value
        key_value = My.Computer.Registry.GetValue(key_name, "RoamableRootFolder", Nothing)
        ' The .pgp file is looked up in the profile's support subfolder; acad.pgp is tried before
        ' aclt.pgp.
        key_value = key_value & "\support" & "\"
        If My.Computer.FileSystem.FileExists(key_value & "acad.pgp") Then
            acad_pgp_filename = "acad.pgp"
            ' Code page 1250 is needed so the Polish marker text and descriptions match; save
            ' writes with the same encoding.
            file = My.Computer.FileSystem.ReadAllText(key_value & acad_pgp_filename, System.Text.Encoding.GetEncoding(1250))
        ElseIf My.Computer.FileSystem.FileExists(key_value & "aclt.pgp") Then
            acad_pgp_filename = "aclt.pgp"
            file = My.Computer.FileSystem.ReadAllText(key_value & acad_pgp_filename, System.Text.Encoding.GetEncoding(1250))
        Else
            MessageBox.Show("Nie znaleziono pliku acad.pgp lub aclt.pgp!", "MadziCAD Błąd!", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            ' Without a file the grids stay empty and no fields are set, so saving from this state
            ' would build its path from an incomplete key_value.
            Exit Sub
        End If
        ' Strings.Split cuts at every whole occurrence of the marker; if the English marker is
        ' absent the result has one piece and the Polish marker is tried instead. If neither
        ' marker matches, acadpgp(1) below has no element to read.
        acadpgp = Split(file, "-- User Defined Command Aliases --")
        acad_lang = "-- User Defined Command Aliases --"
        If acadpgp.GetLength(0) < 2 Then
            acadpgp = Split(file, "-- Skróty poleceń użytkownika --")
            acad_lang = "-- Skróty poleceń użytkownika --"
        End If
        acadpgp_part1 = acadpgp(0)
        acadpgp_part2 = acadpgp(1)
        ' The user section is split again at the second marker; piece 0 holds the user aliases,
        ' and piece 1, if present, holds the stored alias lines for DataGridView2. The ";;"
        ' written just before that marker ends up as a comment line in piece 0 and is skipped by
        ' the loop below.
        user_defined_acadpgp = Split(acadpgp(2), "SKROTY DO MADZICADA")
        acad_shortcuts = Split(user_defined_acadpgp(0), vbNewLine)
        counter = 0
        For Each shortcut As String In acad_shortcuts
            ' counter advances only for added rows, so it stays the index of the next empty grid
            ' row. Lines are tested trimmed, so indented comments and blank lines are skipped too.
            If Trim(shortcut).StartsWith(";") Or Trim(shortcut) = "" Then
                counter = counter
            Else
                temp = Split(shortcut, ",")
                DataGridView1.RowCount = DataGridView1.RowCount + 1
                DataGridView1.Item(0, counter).Value = temp(0)
                DataGridView1.Item(1, counter).Value = Trim(Replace(temp(1), "*", ""))
                counter = counter + 1
            End If
        Next
        ' Row 0 names the commands that the stored alias lines point at; the matching loop below
        ' compares against these exact strings, so a renamed entry loses its saved alias.
        opisy_funkcji(0, 0) = "LINIA_ODNIESIENIA"
        opisy_funkcji(0, 1) = "PRZERWIJ_W_PUNKCIE"
        opisy_funkcji(0, 2) = "WYMIAR_LINIOWY"
        opisy_funkcji(0, 3) = "WYMIAR_NORMALNY"
        opisy_funkcji(0, 4) = "WYMIAR_WSPOLRZEDNYCH"
        opisy_funkcji(0, 5) = "WYMIAR_KATOWY"
        opisy_funkcji(0, 6) = "PRZESUN_POPRZEDNIE"
        opisy_funkcji(0, 7) = "KOPIUJ_POPRZEDNIE"
        opisy_funkcji(0, 8) = "SKALUJ_POPRZEDNIE"
        opisy_funkcji(0, 9) = "OBROT_POPRZEDNIE"
        opisy_funkcji(0, 10) = "TYPOWY_TEKST"
        opisy_funkcji(0, 11) = "SZYBKI_LUW"
        opisy_funkcji(0, 12) = "SZYBKI_LUW_GLOBALNY"
        opisy_funkcji(0, 13) = "SKALA_RYSOWANIA"
        opisy_funkcji(0, 14) = "OBSZAR_PAPIERU"
        opisy_funkcji(0, 15) = "SPADEK"
        opisy_funkcji(0, 16) = "SZYBKI_WYBOR_KRAWEDZ"
        opisy_funkcji(0, 17) = "SZYBKI_WYBOR_OTWARTY_WIELOBOK"
        opisy_funkcji(0, 18) = "SZYBKI_WYBOR_ZAMKNIETY_WIELOBOK"
        opisy_funkcji(0, 19) = "SZYBKI_WYBOR_POPRZEDNI"
        opisy_funkcji(0, 20) = "SZYBKI_WYBOR_OSTATNIO_UTWORZONE"
        opisy_funkcji(0, 21) = "PAPIER_MODEL"
        opisy_funkcji(0, 22) = "RZUTNIE_ZABLOKUJ_ODBLOKUJ"
        opisy_funkcji(0, 23) = "SKALUJ_XY"
        opisy_funkcji(0, 24) = "UKRYJ_WARSTWE_OBIEKTU"
        opisy_funkcji(0, 25) = "UKRYJ_WARSTWY_OPROCZ_WARSTWY_OBIEKTU"
        opisy_funkcji(0, 26) = "ODKRYJ_WSZYSTKIE_WARSTWY"
        opisy_funkcji(0, 27) = "TXT_NA_MTXT"
        opisy_funkcji(0, 28) = "USTAL_WARSTWE_OBIEKTU_AKTUALNA"
        opisy_funkcji(0, 29) = "PRZENIES_NA_AKTUALNA_WARSTWE"
        opisy_funkcji(0, 30) = "SZYBKI_SZYK"
        opisy_funkcji(0, 31) = "ZAMKNIJ_OTWORZ_WARSTWE_OBIEKTU"
        opisy_funkcji(0, 32) = "ZAMKNIJ_OTWORZ_WARSTWY"
        opisy_funkcji(0, 33) = "OTWORZ_WSZYSTKIE_WARSTWY"
        opisy_funkcji(0, 34) = "LINIA_UCIECIA"
        opisy_funkcji(0, 35) = "UKRYJ_ODKRYJ_OBIEKTY"
        opisy_funkcji(0, 36) = "ZMIANA_TEKSTU_WYMIAROWEGO"
        opisy_funkcji(0, 37) = "WYMIAR_WSPOLRZEDNYCH_KILOMETRAZ"
        opisy_funkcji(0, 38) = "NACHYLENIE"
        opisy_funkcji(0, 39) = "UTNIJ_LINIA"
        opisy_funkcji(0, 40) = "WYDLUZ_LINIA"
        opisy_funkcji(0, 41) = "WYMIAR_SZEREGOWY"
        opisy_funkcji(0, 42) = "ZOOM_WSZYSTKO"
        opisy_funkcji(0, 43) = "ZOOM_OKNO"
        opisy_funkcji(0, 44) = "ZOOM_POPRZEDNI"
        opisy_funkcji(0, 45) = "CONVERT_TO_UPPERCASE"
        opisy_funkcji(0, 46) = "SZYBKI_BLOK"
        opisy_funkcji(0, 47) = "SZYBKI_OBROT"
        opisy_funkcji(0, 48) = "TYPOWE_KRESKOWANIA"
        opisy_funkcji(0, 49) = "POLE_POWIERZCHNI"
        opisy_funkcji(0, 50) = "MADZICAD_PRZESUN"
        opisy_funkcji(0, 51) = "LINIE_NIEWIDOCZNE"
        opisy_funkcji(0, 52) = "LINIE_OSIE"
        opisy_funkcji(0, 53) = "DOPASUJ_BAZE_WSPOLRZEDNYCH"
        opisy_funkcji(0, 54) = "SZYBKIE_LUSTRO_BEZ_KASOWANIA_ORYGINALOW"
        opisy_funkcji(0, 55) = "SZYBKIE_LUSTRO_Z_KASOWANIEM_ORYGINALOW"
        opisy_funkcji(0, 56) = "WYBIERZ_OBIEKTY_NA_WARSTWIE"
        opisy_funkcji(0, 57) = "SZYBKA_SKALA"
        opisy_funkcji(0, 58) = "POLACZ_POLILINIE"
        opisy_funkcji(0, 59) = "SZYBKI_LUW_ZMIANA"
        opisy_funkcji(0, 60) = "REGEN_WSZYSTKO"
        opisy_funkcji(0, 61) = "polprosta"
        opisy_funkcji(0, 62) = "WARSTWA1"
        opisy_funkcji(0, 63) = "WARSTWA2"
        opisy_funkcji(0, 64) = "WARSTWA3"
        opisy_funkcji(0, 65) = "WARSTWA4"
        opisy_funkcji(0, 66) = "WARSTWA5"
        opisy_funkcji(0, 67) = "WARSTWA6"
        opisy_funkcji(0, 68) = "WARSTWA7"
        opisy_funkcji(0, 69) = "WARSTWA8"
        opisy_funkcji(0, 70) = "WARSTWA9"
        opisy_funkcji(0, 71) = "WARSTWA0"
        opisy_funkcji(0, 72) = "WARSTWA11"
        opisy_funkcji(0, 73) = "WARSTWA22"
        opisy_funkcji(0, 74) = "WARSTWA33"
        opisy_funkcji(0, 75) = "WARSTWA44"
        opisy_funkcji(0, 76) = "WARSTWA55"
        opisy_funkcji(0, 77) = "WARSTWA66"
        opisy_funkcji(0, 78) = "WARSTWA77"
        opisy_funkcji(0, 79) = "WARSTWA88"
        opisy_funkcji(0, 80) = "WARSTWA99"
        opisy_funkcji(0, 81) = "WARSTWA00"
        opisy_funkcji(0, 82) = "MADZICAD_RELOAD"
        opisy_funkcji(0, 83) = "SZYBKI_ENTLIST"
        opisy_funkcji(0, 84) = "KOMPILATOR"
        opisy_funkcji(0, 85) = "MADZICAD_DISTANCE"
        opisy_funkcji(0, 86) = "DWUSIECZNA"
        opisy_funkcji(0, 87) = "DOPASUJ_BAZE_WSPOLRZEDNYCH_NR_1"
        opisy_funkcji(0, 88) = "DOPASUJ_BAZE_WSPOLRZEDNYCH_NR_2"
        opisy_funkcji(0, 89) = "DOPASUJ_BAZE_WSPOLRZEDNYCH_NR_3"
        opisy_funkcji(0, 90) = "ZAPAMIETAJ_BAZE_WSPOLRZEDNYCH_NR_1"
        opisy_funkcji(0, 91) = "ZAPAMIETAJ_BAZE_WSPOLRZEDNYCH_NR_2"
        opisy_funkcji(0, 92) = "ZAPAMIETAJ_BAZE_WSPOLRZEDNYCH_NR_3"
        opisy_funkcji(0, 93) = "MADZICAD_MASSPROP"
        opisy_funkcji(0, 94) = "SZYBKI_OBROT_Z_KOPIOWANIEM"
        opisy_funkcji(0, 95) = "MADZICAD_SKARPA_Z_KRAWEDZI"
        opisy_funkcji(0, 96) = "MADZICAD_SKARPA_Z_PUNKTU"

        opisy_funkcji(1, 0) = "Linia odniesienia"
        opisy_funkcji(1, 1) = "Przerwij w punkcie"
        opisy_funkcji(1, 2) = "Wymiar liniowy"
        opisy_funkcji(1, 3) = "Wymiar normalny"
        opisy_funkcji(1, 4) = "Wymiar współrzędnych"
        opisy_funkcji(1, 5) = "Wymiar kątowy"
        opisy_funkcji(1, 6) = "Przesuń poprzednio wybrane obiekty"
        opisy_funkcji(1, 7) = "Kopiuj poprzednio wybrane obiekty"
        opisy_funkcji(1, 8) = "skaluj poprzednio wybrane obiekty"
        opisy_funkcji(1, 9) = "Obróć poprzednio wybrane obiekty"
        opisy_funkcji(1, 10) = "Typowy tekst"
        opisy_funkcji(1, 11) = "Szybki LUW"
        opisy_funkcji(1, 12) = "Szybki LUW globalny"
        opisy_funkcji(1, 13) = "Skala rysowania"
        opisy_funkcji(1, 14) = "Obszar papieru (w obszarze papieru)"
        opisy_funkcji(1, 15) = "Spadek"
        opisy_funkcji(1, 16) = "Wybierz krawędzią dotykającą obiektów"
        opisy_funkcji(1, 17) = "Wybierz wielobokiem dotykającym obiektów"
        opisy_funkcji(1, 18) = "Wybierz wielobokiem zawierającym obiekt"
        opisy_funkcji(1, 19) = "Wybierz poprzednio wybrane obiekty"
        opisy_funkcji(1, 20) = "Wybierz ostatnio utworzone obiekty"
        opisy_funkcji(1, 21) = "Przełącz w obszar PAPIER/MODEL"
        opisy_funkcji(1, 22) = "Zablokuj / Odblokuj rzutnie"
        opisy_funkcji(1, 23) = "Skaluj w X i Y"
        opisy_funkcji(1, 24) = "Ukryj warstwę obiektu"
        opisy_funkcji(1, 25) = "Ukryj wszystkie warstwy oprócz warstwy obiektu"
        opisy_funkcji(1, 26) = "Odkryj wszystkie warstwy"
        opisy_funkcji(1, 27) = "Zmiana tekstu na tekst wielowierszowy"
        opisy_funkcji(1, 28) = "Ustal warstwę obiektu aktualną"
        opisy_funkcji(1, 29) = "Przenieś obiekty na aktualną warstwę"
        opisy_funkcji(1, 30) = "Szybki szyk"
        opisy_funkcji(1, 31) = "Zamknij/Otwórz warstwę obiektu"
        opisy_funkcji(1, 32) = "Zamknij/Otwórz warstwy"
        opisy_funkcji(1, 33) = "Otwórz wszystkie warstwy"
        opisy_funkcji(1, 34) = "Linia ucięcia"
        opisy_funkcji(1, 35) = "Ukryj/Odkryj obiekty"
        opisy_funkcji(1, 36) = "Zmiana tekstu wymiarowego"
        opisy_funkcji(1, 37) = "Wymiar kilometraż"
        opisy_funkcji(1, 38) = "Nachylenie"
        opisy_funkcji(1, 39) = "Utnij do linii"
        opisy_funkcji(1, 40) = "Wydłuż do linii"
        opisy_funkcji(1, 41) = "Wymiar szeregowy"
        opisy_funkcji(1, 42) = "Zoom wszystko"
        opisy_funkcji(1, 43) = "Zoom okno"
        opisy_funkcji(1, 44) = "Zoom poprzedni"
        opisy_funkcji(1, 45) = "Zmiana tekstu na duże litery"
        opisy_funkcji(1, 46) = "Szybki blok"
        opisy_funkcji(1, 47) = "Szybki obrót"
        opisy_funkcji(1, 48) = "Typowe kreskowania"
        opisy_funkcji(1, 49) = "Pole powierzchni"
        opisy_funkcji(1, 50) = "MadziCAD Przesuń"
        opisy_funkcji(1, 51) = "Linia niewidoczna"
        opisy_funkcji(1, 52) = "Linia oś"
        opisy_funkcji(1, 53) = "Dopasuj bazę współrzędnych"
        opisy_funkcji(1, 54) = "Lustro bez kasowania oryginałów"
        opisy_funkcji(1, 55) = "Lustro z kasowaniem oryginałów"
        opisy_funkcji(1, 56) = "Wybierz obiekty na warstwie"
        opisy_funkcji(1, 57) = "Szybka skala"
        opisy_funkcji(1, 58) = "Połącz polilinie"
        opisy_funkcji(1, 59) = "Szybka zmiana LUW"
        opisy_funkcji(1, 60) = "Regeneruj wszystko"
        opisy_funkcji(1, 61) = "Półprosta"
        opisy_funkcji(1, 62) = "WARSTWA1"
        opisy_funkcji(1, 63) = "WARSTWA2"
        opisy_funkcji(1, 64) = "WARSTWA3"
        opisy_funkcji(1, 65) = "WARSTWA4"
        opisy_funkcji(1, 66) = "WARSTWA5"
        opisy_funkcji(1, 67) = "WARSTWA6"
        opisy_funkcji(1, 68) = "WARSTWA7"
        opisy_funkcji(1, 69) = "WARSTWA8"
        opisy_funkcji(1, 70) = "WARSTWA9"
        opisy_funkcji(1, 71) = "WARSTWA0"
        opisy_funkcji(1, 72) = "WARSTWA1 z przeniesieniem obiektów"
        opisy_funkcji(1, 73) = "WARSTWA2 z przeniesieniem obiektów"
        opisy_funkcji(1, 74) = "WARSTWA3 z przeniesieniem obiektów"
        opisy_funkcji(1, 75) = "WARSTWA4 z przeniesieniem obiektów"
        opisy_funkcji(1, 76) = "WARSTWA5 z przeniesieniem obiektów"
        opisy_funkcji(1, 77) = "WARSTWA6 z przeniesieniem obiektów"
        opisy_funkcji(1, 78) = "WARSTWA7 z przeniesieniem obiektów"
        opisy_funkcji(1, 79) = "WARSTWA8 z przeniesieniem obiektów"
        opisy_funkcji(1, 80) = "WARSTWA9 z przeniesieniem obiektów"
        opisy_funkcji(1, 81) = "WARSTWA0 z przeniesieniem obiektów"
        opisy_funkcji(1, 82) = "Restart MadziCADa"
        opisy_funkcji(1, 83) = "SZYBKI_ENTLIST"
        opisy_funkcji(1, 84) = "KOMPILATOR"
        opisy_funkcji(1, 85) = "Odległości"
        opisy_funkcji(1, 86) = "Dwusieczna"
        opisy_funkcji(1, 87) = "Dopasuj bazę współrzędnych do bazy NR 1"
        opisy_funkcji(1, 88) = "Dopasuj bazę współrzędnych do bazy NR 2"
        opisy_funkcji(1, 89) = "Dopasuj bazę współrzędnych do bazy NR 3"
        opisy_funkcji(1, 90) = "Zapamietaj bazę współrzędnych NR 1"
        opisy_funkcji(1, 91) = "Zapamietaj bazę współrzędnych NR 2"
        opisy_funkcji(1, 92) = "Zapamietaj bazę współrzędnych NR 3"
        opisy_funkcji(1, 93) = "Parametry fizyczne przekroju"
        opisy_funkcji(1, 94) = "Szybki obrót z kopiowaniem obiektów"
        opisy_funkcji(1, 95) = "Kreskuj skarpę z krawędzi"
        opisy_funkcji(1, 96) = "Kreskuj skarpę z punktu"

        ' Column 1 shows the description and column 2 the command name; column 0, the alias, is
        ' left empty until the stored section is read.
        DataGridView2.RowCount = opisy_funkcji.GetLength(1)
        For row_index As Integer = 0 To opisy_funkcji.GetLength(1) - 1
            DataGridView2.Item(1, row_index).Value = opisy_funkcji(1, row_index)
            DataGridView2.Item(2, row_index).Value = opisy_funkcji(0, row_index)
        Next
        If user_defined_acadpgp.GetLength(0) > 1 Then
            madzicad_shortcuts = Split(user_defined_acadpgp(1), vbNewLine)
            madzicad_shortcuts(0) = ""
            madzicad_shortcuts(1) = ""
            counter = 0
            For Each shortcut As String In madzicad_shortcuts
                If Trim(shortcut) = "" Then
                    counter = counter
                Else
                    temp = Split(shortcut, ",")
                    ' Save writes ";" for a command with no alias, giving lines such as ";,
                    ' *SPADEK". A lone ";" before the comma therefore reads back as an empty
                    ' alias.
                    If temp(0) = ";" Then
                        temp(0) = ""
                    End If
                    test = False
                    counter2 = -1
                    ' The loop ends on a match or at the last row, so a command that column 2
                    ' lacks gets no alias.
                    While test = False And counter2 < DataGridView2.RowCount - 1
                        counter2 = counter2 + 1
                        ' Matching is by command name, not by row position, so the order of the
                        ' stored lines and any grid sorting do not matter. The first row whose
                        ' column 2 equals the name gets the alias.
                        If Trim(Replace(temp(1), "*", "")) = DataGridView2.Item(2, counter2).Value Then
                            DataGridView2.Item(0, counter2).Value = temp(0)
                            test = True
                        Else
                            counter2 = counter2
                        End If
                    End While

                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Closes without writing, so any grid edits are discarded.
    ''' </summary>
    Private Sub anuluj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anuluj_button.Click
        Me.Close()
    End Sub

    Private Sub zapisz_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zapisz_button.Click
        ' The array's upper bound is RowCount, one slot more than the rows. Rows with a blank
        ' alias are skipped, and unfilled slots stay Nothing, which Join renders as empty lines.
        ' Example: three rows with one blank fill two of four slots, and the result ends with two
        ' empty lines.
        Dim acad_shortcuts_to_save(DataGridView1.RowCount) As String
        counter = 0
        For row_index As Integer = 0 To DataGridView1.RowCount - 1
            ' Strings.Trim returns "" for Nothing, so never-filled cells such as the grid's
            ' new-row placeholder are skipped.
            If Trim(DataGridView1.Item(0, row_index).Value) = "" Then
                counter = counter
            Else
                ' Rebuilds the alias, *command form read on load; for example "L" and "LINE"
                ' become "L, *LINE".
                acad_shortcuts_to_save(counter) = DataGridView1.Item(0, row_index).Value + ", *" + DataGridView1.Item(1, row_index).Value

                counter = counter + 1
            End If

        Next
        ' Writing the marker after each kept piece recreates the layout the Load handler needs:
        ' three pieces, with the user section third.
        acadpgp_to_save = acadpgp_part1 & acad_lang & acadpgp_part2 & acad_lang & vbNewLine
        ' The header comment that followed the second marker was split away on load, so the block
        ' matching the detected marker language is written back here.
        If acad_lang = "-- User Defined Command Aliases --" Then
            acadpgp_to_save = acadpgp_to_save & ";  Make any changes or additions to the default AutoCAD command aliases in" & vbNewLine _
            & ";  this section to ensure successful migration of these settings when you" & vbNewLine _
            & ";  upgrade to the next version of AutoCAD.  If a command alias appears more" & vbNewLine _
            & ";  than once in this file, items in the User Defined Command Alias take" & vbNewLine _
            & ";  precedence over duplicates that appear earlier in the file."
        Else
            acadpgp_to_save = acadpgp_to_save & vbNewLine _
            & ";  Aby zapewnić poprawną migrację tych ustawień przy uaktualnianiu do następnej" & vbNewLine _
            & ";  wersji programu AutoCAD, należy wszelkie zmiany lub uzupełnienia domyślnych" & vbNewLine _
            & ";  skrótów poleceń wprowadzać w tej sekcji. Jeżeli skrót polecenia występuje" & vbNewLine _
            & ";  więcej niż jeden raz w tym pliku, zostaną uwzględnione wpisy w sekcji" & vbNewLine _
            & ";  'Skróty poleceń użytkownika', a nie te, które wystąpiły wcześniej." & vbNewLine _
            & ";  **********----------**********  ; No xlate ; DO NOT REMOVE"
        End If
        ' User aliases are written in the grid's current row order, so a sort from Button2 changes
        ' their order in the file.
        acadpgp_to_save = acadpgp_to_save & vbNewLine & Join(acad_shortcuts_to_save, vbNewLine)
        ' --------------------- części kodu dotyczącej MadziCADA-------------
        ReDim madzicad_shortcuts(DataGridView2.RowCount - 1)
        ' Here counter always equals row_index.
        counter = 0
        For row_index As Integer = 0 To DataGridView2.RowCount - 1
            ' An empty alias is stored as ";" both in the grid cell and in the file line, which
            ' the Load handler turns back into an empty alias.
            If Trim(DataGridView2.Item(0, counter).Value) = "" Or DataGridView2.Item(0, counter).Value = Nothing Or DataGridView2.Item(0, counter).Value = "" Then
                DataGridView2.Item(0, counter).Value = ";"
            End If
            madzicad_shortcuts(counter) = DataGridView2.Item(0, counter).Value & ", *" & DataGridView2.Item(2, counter).Value
            counter = counter + 1
        Next
        ' This block must match what the Load handler expects: the marker line is prefixed with
        ' ";;" and is followed by one asterisk row, which are the two lines blanked on reload.
        acadpgp_to_save = acadpgp_to_save & vbNewLine & _
            ";;***************************************************************************" & vbNewLine & _
            ";;SKROTY DO MADZICADA" & vbNewLine & _
            ";;***************************************************************************" & vbNewLine & _
            Join(madzicad_shortcuts, vbNewLine)
        ' Overwrites (append = False) the file that was read, at the support-folder path built on
        ' load, in the same code page.
        My.Computer.FileSystem.WriteAllText(key_value & acad_pgp_filename, acadpgp_to_save, False, System.Text.Encoding.GetEncoding(1250))
        MessageBox.Show("Ustawienia pomyślnie zapisano do pliku: " & vbNewLine & key_value & acad_pgp_filename & "                " & _
        vbNewLine & vbNewLine & "Aby ustawienia zaczęły działać uruchom ponownie AutoCADa." & vbNewLine & vbNewLine & "(W pełnych AutoCADach wystarczy w linii poleceń wpisać: 'RE-INIT 16'", "MadziCAD", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Closes the form after saving, so each session performs at most one save.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Process.Start with an address opens it in the default browser.
    ''' </summary>
    Private Sub creditlabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles creditlabel.Click
        Process.Start("http://www.cadtools.example")
    End Sub

    ''' <summary>
    ''' The button's own text serves as the sort state: it shows the next direction, and each click
    ''' sorts the command table by its description column and flips the text.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Button1.Text = "SORTUJ A-Z" Then
            DataGridView2.Sort(DataGridView2.Columns.Item(1), System.ComponentModel.ListSortDirection.Ascending)
            Button1.Text = "SORTUJ Z-A"
        Else
            DataGridView2.Sort(DataGridView2.Columns.Item(1), System.ComponentModel.ListSortDirection.Descending)
            Button1.Text = "SORTUJ A-Z"
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as Button1, but it sorts the user alias grid by its command column, which also
    ''' sets the order those aliases are saved in.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Button2.Text = "SORTUJ A-Z" Then
            DataGridView1.Sort(DataGridView1.Columns.Item(1), System.ComponentModel.ListSortDirection.Ascending)
            Button2.Text = "SORTUJ Z-A"
        Else
            DataGridView1.Sort(DataGridView1.Columns.Item(1), System.ComponentModel.ListSortDirection.Descending)
            Button2.Text = "SORTUJ A-Z"
        End If
    End Sub

    ''' <summary>
    ''' The tooltip is reassigned on every mouse entry; the text is constant, so repeated calls have
    ''' no further effect.
    ''' </summary>
    Private Sub creditlabel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles creditlabel.MouseEnter
        ToolTip1.SetToolTip(creditlabel, "Kliknij aby przejść na stronę www.cadtools.example")
    End Sub

    Private Sub Button1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseEnter
        ToolTip1.SetToolTip(Button1, "Kliknij aby posortować polecenie zgodnie" & vbNewLine & "(lub nie) alfabetem.")
    End Sub

    Private Sub Button2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.MouseEnter
        ToolTip1.SetToolTip(Button2, "Kliknij aby posortować polecenie zgodnie" & vbNewLine & "(lub nie) alfabetem.")
    End Sub

    ''' <summary>
    ''' Same browser launch as the credit label click.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://www.cadtools.example")

    End Sub

    Private Sub LinkLabel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel1.MouseEnter
        ToolTip1.SetToolTip(LinkLabel1, "Kliknij aby przejść na stronę www.cadtools.example")

    End Sub

End Class
