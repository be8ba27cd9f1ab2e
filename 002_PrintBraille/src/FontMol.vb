''' <summary>
''' Turns printable ASCII characters into six-dot cells and renders either that cell or the plain
''' character as a white bitmap of a caller-chosen size. CharToBChar maps a Char to a BChar, and
''' getCharBitmap draws that BChar as filled ellipses on a three-row, two-column grid. getCharNormal
''' draws the character as Arial text instead. Both renderers shift their drawing by 10% of the
''' width and height, so a dot cell and a text cell of the same size line up. The module holds no
''' state, and every returned Bitmap is new and belongs to the caller to dispose.
''' </summary>
Module FontMol
    ''' <summary>
    ''' Values for the FontType argument of getCharBitmap; only SIMBRAILLE is tested there, so
    ''' BRAILLE or any other number draws the set dots alone.
    ''' </summary>
    Public Const BRAILLE As Integer = 0
    Public Const SIMBRAILLE As Integer = 1

    ''' <summary>
    ''' Gets its result from one fixed Select table; the first digit of each field is the row and
    ''' the second the column, as getCharBitmap places them, so "A" sets only m11, the top-left dot.
    ''' </summary>
    Public Function CharToBChar(ByVal C As Char) As BChar
        Dim BX As BChar
        ' All six flags start False, so any character with no Case, such as a space, a control
        ' character or anything outside ASCII, comes back as an empty cell.
        BX.m11 = False
        BX.m12 = False
        BX.m21 = False
        BX.m22 = False
        BX.m31 = False
        BX.m32 = False

        Select Case C
            Case "!"c
                BX.m12 = True
                BX.m21 = True
                BX.m31 = True
                BX.m32 = True
            Case """"c
                BX.m22 = True
            Case "#"c
                BX.m12 = True
                BX.m22 = True
                BX.m31 = True
                BX.m32 = True
            Case "$"c
                BX.m11 = True
                BX.m12 = True
                BX.m21 = True
                BX.m32 = True
            Case "%"c
                BX.m11 = True
                BX.m12 = True
                BX.m32 = True
            Case "&"c
                BX.m11 = True
                BX.m12 = True
                BX.m21 = True
                BX.m31 = True
                BX.m32 = True
            Case "'"c
                BX.m31 = True
            Case "("c
                BX.m11 = True
                BX.m21 = True
                BX.m22 = True
                BX.m31 = True
                BX.m32 = True
            Case ")"c
                BX.m12 = True
                BX.m21 = True
                BX.m22 = True
                BX.m31 = True
                BX.m32 = True
            Case "*"c
                BX.m11 = True
                BX.m32 = True
            Case "+"c
                BX.m12 = True
                BX.m31 = True
                BX.m32 = True
            Case ","c
                BX.m32 = True
            Case "-"c
                BX.m31 = True
                BX.m32 = True
            Case "."c
                BX.m12 = True
                BX.m32 = True
            Case "/"c
                BX.m12 = True
                BX.m31 = True
            Case "0"c
                BX.m22 = True
                BX.m31 = True
                BX.m32 = True
            ' The digit patterns are the A to J shapes moved down one row: "1" is m21 where "A" is
            ' m11, and "0" is m22, m31, m32 where "J" is m12, m21, m22.
            Case "1"c
                BX.m21 = True
            Case "2"c
                BX.m21 = True
                BX.m31 = True
            Case "3"c
                BX.m21 = True
                BX.m22 = True
            Case "4"c
                BX.m21 = True
                BX.m22 = True
                BX.m32 = True
            Case "5"c
                BX.m21 = True
                BX.m32 = True
            Case "6"c
                BX.m21 = True
                BX.m22 = True
                BX.m31 = True
            Case "7"c
                BX.m21 = True
                BX.m22 = True
                BX.m31 = True
                BX.m32 = True
            Case "8"c
                BX.m21 = True
                BX.m31 = True
                BX.m32 = True
            Case "9"c
                BX.m22 = True
                BX.m31 = True
            Case ":"c
                BX.m11 = True
                BX.m22 = True
                BX.m32 = True
            Case ";"c
                BX.m22 = True
                BX.m32 = True
            Case "<"c
                BX.m11 = True
                BX.m21 = True
                BX.m32 = True
            Case "="c
                BX.m11 = True
                BX.m12 = True
                BX.m21 = True
                BX.m22 = True
                BX.m31 = True
                BX.m32 = True
            Case ">"c
                BX.m12 = True
                BX.m22 = True
                BX.m31 = True
            Case "?"c
                BX.m11 = True
                BX.m12 = True
                BX.m22 = True
                BX.m32 = True
            ' Each of these shared cases pairs two characters that are 32 code points apart, the
            ' same gap as between upper and lower case letters, so both of each pair draw the same
            ' cell.
            Case "@"c, "`"c
                BX.m12 = True
            ' Upper and lower case give the same pattern, so case cannot be seen in the rendered
            ' output.
            Case "A"c, "a"c
                BX.m11 = True
            Case "B"c, "b"c
                BX.m11 = True
                BX.m21 = True
            Case "C"c, "c"c
                BX.m11 = True
                BX.m12 = True
            Case "D"c, "d"c
                BX.m11 = True
                BX.m12 = True
                BX.m22 = True
            Case "E"c, "e"c
                BX.m11 = True
                BX.m22 = True
            Case "F"c, "f"c
                BX.m11 = True
                BX.m12 = True
                BX.m21 = True
            Case "G"c, "g"c
                BX.m11 = True
                BX.m12 = True
                BX.m21 = True
                BX.m22 = True
            Case "H"c, "h"c
                BX.m11 = True
                BX.m21 = True
                BX.m22 = True
            Case "I"c, "i"c
                BX.m12 = True
                BX.m21 = True
            Case "J"c, "j"c
                BX.m12 = True
                BX.m21 = True
                BX.m22 = True
            Case "K"c, "k"c
                BX.m11 = True
                BX.m31 = True
            Case "L"c, "l"c
                BX.m11 = True
                BX.m21 = True
                BX.m31 = True
            Case "M"c, "m"c
                BX.m11 = True
                BX.m12 = True
                BX.m31 = True
            Case "N"c, "n"c
                BX.m11 = True
                BX.m12 = True
                BX.m22 = True
                BX.m31 = True
            Case "O"c, "o"c
                BX.m11 = True
                BX.m22 = True
                BX.m31 = True
            Case "P"c, "p"c
                BX.m11 = True
                BX.m12 = True
                BX.m21 = True
                BX.m31 = True
            Case "Q"c, "q"c
                BX.m11 = True
                BX.m12 = True
                BX.m21 = True
                BX.m22 = True
                BX.m31 = True
            Case "R"c, "r"c
                BX.m11 = True
                BX.m21 = True
                BX.m22 = True
                BX.m31 = True
            Case "S"c, "s"c
                BX.m12 = True
                BX.m21 = True
                BX.m31 = True
            Case "T"c, "t"c
                BX.m12 = True
                BX.m21 = True
                BX.m22 = True
                BX.m31 = True
            Case "U"c, "u"c
                BX.m11 = True
                BX.m31 = True
                BX.m32 = True
            Case "V"c, "v"c
                BX.m11 = True
                BX.m21 = True
                BX.m31 = True
                BX.m32 = True
            Case "W"c, "w"c
                BX.m12 = True
                BX.m21 = True
                BX.m22 = True
                BX.m32 = True
            Case "X"c, "x"c
                BX.m11 = True
                BX.m12 = True
                BX.m31 = True
                BX.m32 = True
            Case "Y"c, "y"c
                BX.m11 = True
                BX.m12 = True
                BX.m22 = True
                BX.m31 = True
                BX.m32 = True
            Case "Z"c, "z"c
                BX.m11 = True
                BX.m22 = True
                BX.m31 = True
                BX.m32 = True
            Case "["c, "{"c
                BX.m12 = True
                BX.m21 = True
                BX.m32 = True
            Case "\"c, "|"c
                BX.m11 = True
                BX.m21 = True
                BX.m22 = True
                BX.m32 = True
            Case "]"c, "}"c
                BX.m11 = True
                BX.m12 = True
                BX.m21 = True
                BX.m22 = True
                BX.m32 = True
            Case "^"c, "~"c
                BX.m12 = True
                BX.m22 = True
            Case "_"c
                BX.m12 = True
                BX.m22 = True
                BX.m32 = True
        End Select

        ' BChar is a Structure, so the caller gets its own copy of the six flags.
        Return BX
    End Function


    ''' <summary>
    ''' Renders CX as plain text in the same frame and offsets as getCharBitmap, so printed letters
    ''' can stand beside dot cells of the same w and h.
    ''' </summary>
    Function getCharNormal(ByVal CX As String, ByVal w As Integer, ByVal h As Integer) As Bitmap

        Dim B0 As New Bitmap(w, h)
        Dim G As Graphics = Graphics.FromImage(B0)

        G.Clear(Color.White)

        ' The size uses the Font default unit of points, so h = 150 asks for a 75-point Arial
        ' font, which may not fit inside the cell.
        Dim FNT As Font = New Font("Arial", h * 0.5)

        Dim R As Double = 0.02

        ' The text starts 2% in from the top-left corner, (2, 3) for a 100 by 150 cell.
        G.DrawString(CX, FNT, Brushes.Black, w * R, h * R)


        ' The first Graphics and the Font are released before B0 is copied; B0 itself stays alive
        ' until after DrawImage below.
        G.Flush()
        G.Dispose()
        FNT.Dispose()

        Dim Bx As New Bitmap(w, h)
        Dim Gx As Graphics = Graphics.FromImage(Bx)
        Gx.Clear(Color.White)

        ' The second pass moves everything by 10% of w and h, (10, 15) in the example, so the
        ' right and bottom 10% of the first drawing falls outside Bx and is lost.
        Gx.DrawImage(B0, CSng(w * 0.1), CSng(h * 0.1))
        Gx.Flush()
        Gx.Dispose()
        B0.Dispose()
        ' Only Bx survives, and the caller must dispose it.
        Return Bx


    End Function

    ''' <summary>
    ''' Lays the cell out on a grid of two columns of pitch w/2 and three rows of pitch h/3, then
    ''' fills one ellipse for each set flag; with SIMBRAILLE, each clear flag gets a small marker
    ''' instead.
    ''' </summary>
    Function getCharBitmap(ByVal BX As BChar, ByVal w As Integer, ByVal h As Integer, ByVal FontType As Integer) As Bitmap
        Dim B0 As New Bitmap(w, h)

        Dim G As Graphics = Graphics.FromImage(B0)
        G.Clear(Color.White)

        ' Example: w = 100 and h = 150 give step1 = 50 and step2 = 50, the grid pitches in pixels.
        Dim step1 As Integer = System.Math.Floor(w / 2)
        Dim step2 As Integer = System.Math.Floor(h / 3)

        Dim W1, W2, H1, H2, H3, DotWidth, DotHeight As Integer

        Dim P As Rectangle

        ' Assigning the Double to an Integer rounds half to even, so 0.05 * 50 = 2.5 gives W1 = 2
        ' and W2 = 52; the same rule gives H1 = 2, H2 = 52 and H3 = 102.
        W1 = 0.05 * step1
        W2 = step1 + W1

        ' DotHeight comes from the row pitch, so the dots are only round when w:h is 2:3. In the
        ' example both are 20.
        DotWidth = 0.4 * step1

        H1 = 0.05 * step2
        H2 = step2 + H1
        H3 = (step2 * 2) + H1

        DotHeight = 0.4 * step2
        Dim WX1 As Integer = System.Math.Floor(DotWidth / 2)
        Dim WX2 As Integer = System.Math.Floor(DotHeight / 2)
        ' The marker is half a dot, but never under 2 pixels: w = 20 gives step1 = 10, DotWidth =
        ' 4 and so WX1 = 2, and a cell narrow enough for a smaller value still gets a visible
        ' marker.
        If WX1 <= 2 Then WX1 = 2
        If WX2 <= 2 Then WX2 = 2

        ' All six blocks below share one form, a full DotWidth by DotHeight ellipse at the grid
        ' corner when the flag is set, else the SIMBRAILLE marker.
        If BX.m11 Then
            P = New Rectangle(W1, H1, DotWidth, DotHeight)
            G.FillEllipse(Brushes.Black, P)
        Else
            If FontType = SIMBRAILLE Then
                ' The Double sums are rounded into the Integer Rectangle: in the example x = 2 +
                ' 10 = 12 and y = 2 + 6.67 rounds to 9, giving a 10 by 10 ellipse at (12, 9)
                ' inside the 20 by 20 dot area at (2, 2).
                P = New Rectangle(W1 + (DotWidth / 2), H1 + (DotHeight / 3), WX1, WX2)
                G.FillEllipse(Brushes.Black, P)
            End If
        End If

        If BX.m12 Then
            P = New Rectangle(W2, H1, DotWidth, DotHeight)
            G.FillEllipse(Brushes.Black, P)
        Else
            If FontType = SIMBRAILLE Then
                P = New Rectangle(W2 + (DotWidth / 2), H1 + (DotHeight / 3), WX1, WX2)
                G.FillEllipse(Brushes.Black, P)
            End If
        End If

        If BX.m21 Then
            P = New Rectangle(W1, H2, DotWidth, DotHeight)
            G.FillEllipse(Brushes.Black, P)
        Else
            If FontType = SIMBRAILLE Then
                P = New Rectangle(W1 + (DotWidth / 2), H2 + (DotHeight / 3), WX1, WX2)
                G.FillEllipse(Brushes.Black, P)
            End If
        End If

        If BX.m22 Then
            P = New Rectangle(W2, H2, DotWidth, DotHeight)
            G.FillEllipse(Brushes.Black, P)
        Else
            If FontType = SIMBRAILLE Then
                P = New Rectangle(W2 + (DotWidth / 2), H2 + (DotHeight / 3), WX1, WX2)
                G.FillEllipse(Brushes.Black, P)
            End If
        End If

        If BX.m31 Then
            P = New Rectangle(W1, H3, DotWidth, DotHeight)
            G.FillEllipse(Brushes.Black, P)
        Else
            If FontType = SIMBRAILLE Then
                P = New Rectangle(W1 + (DotWidth / 2), H3 + (DotHeight / 3), WX1, WX2)
                G.FillEllipse(Brushes.Black, P)
            End If
        End If

        If BX.m32 Then
            P = New Rectangle(W2, H3, DotWidth, DotHeight)
            G.FillEllipse(Brushes.Black, P)
        Else
            If FontType = SIMBRAILLE Then
                P = New Rectangle(W2 + (DotWidth / 2), H3 + (DotHeight / 3), WX1, WX2)
                G.FillEllipse(Brushes.Black, P)
            End If
        End If


        ' The dot drawing is finished here, and its Graphics is released before B0 is copied onto
        ' the final bitmap.
        G.Flush()
        G.Dispose()

        Dim BR As New Bitmap(w, h)
        Dim Gx As Graphics = Graphics.FromImage(BR)
        Gx.Clear(Color.White)

        ' The same 10% shift as getCharNormal; in the example the lowest dot ends at 102 + 20 + 15
        ' = 137, inside the 150-pixel height.
        Gx.DrawImage(B0, CSng(w * 0.1), CSng(h * 0.1))


        Gx.Flush()
        Gx.Dispose()
        B0.Dispose()
        ' BR is new, and the caller must dispose it.
        Return BR
    End Function


    ''' <summary>
    ''' One six-dot cell, each flag True when that dot is drawn filled; m11 and m12 are the top row,
    ''' and m31 and m32 the bottom, as getCharBitmap positions them.
    ''' </summary>
    Structure BChar
        Dim m11 As Boolean
        Dim m12 As Boolean
        Dim m21 As Boolean
        Dim m22 As Boolean
        Dim m31 As Boolean
        Dim m32 As Boolean

    End Structure

End Module
