'PLACEHOLDER DEFAULT MAPS: the game's original layouts are not available here.
' Each map has a block (1) wherever row and column are both odd, and stars (3) at
' tiles 35 + m, 69 + m and 137 + m for map index m; every other tile is empty (0).
Module DefaultArrayVar

	'Indexed (map - 1, tile), tiles in the byte order of a map in pango.exe (17 to a row)
	Friend ReadOnly _DEFAULTS(,) As Byte = MakeDefaults()

	Private Function MakeDefaults() As Byte(,)
		Dim table(15, 186) As Byte
		Dim m As Integer, i As Integer

		For m = 0 To 15
			For i = 0 To 186
				If (i \ 17) Mod 2 = 1 And (i Mod 17) Mod 2 = 1 Then table(m, i) = 1
			Next
			table(m, 35 + m) = 3
			table(m, 69 + m) = 3
			table(m, 137 + m) = 3
		Next
		Return table
	End Function

End Module
