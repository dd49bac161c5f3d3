' Renders lines of text into a bitmap by stamping 5×7 glyph images loaded from a Zeichen folder,
' and keeps an enlarged copy for display. bmpPicture holds the real-size image that drawZeilen
' fills through printLetter and that save writes to disk. bmpShow receives that image scaled by
' zoom through newShowGraphics. Zeile objects carry each line's text, position, color, spacing and
' scale.
Imports System.Drawing
Imports System.Drawing.Imaging
Public Class generateBMP
    ''' <summary>
    ''' Bound to bmpShow with a P_zoom scale transform, so it must be recreated whenever bmpShow is
    ''' replaced.
    ''' </summary>
    Private newShowGraphics As Graphics
    Private bmpPicture As Bitmap
    Public bmpShow As Bitmap
    Private P_zoom As Integer = 8
    Private P_rand As Integer = 1
    Private P_hoehe As Integer = 1
    Public Property zoom() As Integer
        Get
            Return P_zoom
        End Get
        Set(ByVal value As Integer)
            P_zoom = value
            ' The new bmpShow is zoom times the picture size, e.g. 128×32 at zoom 8 gives
            ' 1024×256. setDefaults then rebinds the Graphics and clears both bitmaps, so text
            ' must be drawn again.
            bmpShow = New Bitmap(bmpPicture.Size.Width * P_zoom, bmpPicture.Size.Height * P_zoom)
            Call setDefaults()
        End Set
    End Property
    Public Property rand() As Integer
        Get
            Return P_rand
        End Get
        Set(ByVal value As Integer)
            P_rand = value
        End Set
    End Property
    Public Property hoehe() As Integer
        Get
            Return P_hoehe
        End Get
        Set(ByVal value As Integer)
            P_hoehe = value
        End Set
    End Property
    Public Sub New(ByVal hoehe As Integer, ByVal breite As Integer)
        ' Bitmap takes width first, the reverse of this constructor's hoehe, breite order.
        bmpPicture = New Bitmap(breite, hoehe)
        bmpShow = New Bitmap(bmpPicture.Size.Width * P_zoom, bmpPicture.Size.Height * P_zoom)
        newShowGraphics = Graphics.FromImage(bmpShow)
        newShowGraphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixel
        ' Nearest-neighbour sampling with half-pixel offset turns each source pixel into a sharp
        ' zoom×zoom block.
        newShowGraphics.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
        newShowGraphics.PixelOffsetMode = Drawing2D.PixelOffsetMode.Half
        newShowGraphics.ScaleTransform(P_zoom, P_zoom)
        Call generateNewBMP()
    End Sub
    Public Sub generateNewBMP()
        For y As Integer = 0 To bmpPicture.Size.Height - 1
            For x As Integer = 0 To bmpPicture.Size.Width - 1
                bmpPicture.SetPixel(x, y, Color.Black)
            Next x
        Next y
        For y As Integer = 0 To bmpShow.Size.Height - 1
            For x As Integer = 0 To bmpShow.Size.Width - 1
                bmpShow.SetPixel(x, y, Color.Black)
            Next x
        Next y
    End Sub
    Public Sub save(ByVal filename As String)
        Try
            bmpPicture.Save(filename, System.Drawing.Imaging.ImageFormat.Bmp)
        Catch ex As Exception
            Windows.Forms.MessageBox.Show(ex.Message & " ungültiger Dateiname! bitte geben Sie einen neuen ein!")
        End Try
    End Sub
    Public Sub setDefaults()
        newShowGraphics.Dispose()
        newShowGraphics = Graphics.FromImage(bmpShow)
        newShowGraphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixel
        newShowGraphics.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
        newShowGraphics.PixelOffsetMode = Drawing2D.PixelOffsetMode.Half
        newShowGraphics.ScaleTransform(P_zoom, P_zoom)
        Call generateNewBMP()
    End Sub
    Public Sub drawZeilen(ByVal Zeilen As List(Of Zeile))
        Dim pfad As String
        Dim zeilenPos As Integer
        Dim zeichen As Integer
        Dim zahl As Integer
        For Each Zeile As Zeile In Zeilen
            For i As Integer = 0 To Zeile.Text.Length - 1
                ' A missing glyph file or a pixel outside the picture throws here. Only that
                ' character is skipped, possibly partly drawn, and the line continues.
                Try
                    zahl = Convert.ToInt32(Zeile.Text(i))
                    ' Codes up to 47 and '?' use the numeric code as file name, e.g. a space gives
                    ' Zeichen/32.bmp. Codes above '`' (96), such as 'a', come from
                    ' kleinbuchstaben. Others use the character itself, e.g. Zeichen/A.bmp.
                    If zahl <= 47 Or zahl = 63 Then
                        pfad = "Zeichen" & IO.Path.DirectorySeparatorChar & zahl.ToString() & ".bmp"
                    Else
                        If zahl > Asc("`"c) Then
                            pfad = "Zeichen" & IO.Path.DirectorySeparatorChar & "kleinbuchstaben" & IO.Path.DirectorySeparatorChar & CStr(Zeile.Text(i)) & ".bmp"
                        Else
                            pfad = "Zeichen" & IO.Path.DirectorySeparatorChar & CStr(Zeile.Text(i)) & ".bmp"
                        End If
                    End If
                    ' Each character advances 5·factor plus the spacing, offset by rand and the
                    ' line's x. For example, rand 1, factor 2, Zeichenabstand 1 and x 0 put index
                    ' 3 at 1 + 3·11 = 34.
                    zeichen = rand + (i * (5 * Zeile.factor + Zeile.Zeichenabstand)) + Zeile.x
                    printLetter(pfad, zeichen, zeilenPos + Zeile.y, Zeile.color, Zeile.factor)
                Catch ex As Exception

                End Try
            Next i
        Next Zeile
        ' Runs once after all lines, enlarging the picture onto bmpShow through the zoom
        ' transform.
        newShowGraphics.DrawImage(bmpPicture, 0, 0)
    End Sub
    ''' <summary>
    ''' Reads a 5×7 glyph and draws only pixels whose red, green and blue all exceed 128. Each is
    ''' drawn as a faktor×faktor block of the color, leaving other pixels untouched. For example,
    ''' faktor 2, column 1 and x 34 fill columns 36–37.
    ''' </summary>
    Private Sub printLetter(ByVal path As String, ByVal x As Integer, ByVal y As Integer, ByVal color As Color, ByVal faktor As Integer)
        Using letter As Bitmap = CType(Image.FromFile(path), Bitmap)
            Dim i, z As Integer
            For zeile As Integer = 0 To 6 Step 1
                For spalte As Integer = 0 To 4 Step 1
                    Dim point As Color = letter.GetPixel(spalte, zeile)
                    If point.R > 128 And letter.GetPixel(spalte, zeile).G > 128 And letter.GetPixel(spalte, zeile).B > 128 Then
                        For i = 0 To faktor - 1
                            For z = 0 To faktor - 1
                                bmpPicture.SetPixel((spalte * faktor + x) + i, zeile * faktor + y + z, color)
                            Next
                        Next
                    End If
                Next spalte
            Next zeile
        End Using
    End Sub
End Class
''' <summary>
''' One text line for drawZeilen, defaulting to white, factor 1 and spacing 1 at position 0,0.
''' </summary>
Public Class Zeile
    Private P_zeichenabstand As Integer = 1
    Private P_color As Color = Color.White
    Private P_x As Integer = 0
    Private P_y As Integer = 0
    Private P_factor As Integer = 1
    Private P_Text As String = ""
    Public Property Zeichenabstand() As Integer
        Get
            Return P_zeichenabstand
        End Get
        Set(ByVal value As Integer)
            P_zeichenabstand = value
        End Set
    End Property
    Public Property color() As Color
        Get
            Return P_color
        End Get
        Set(ByVal value As Color)
            P_color = value
        End Set
    End Property
    Public Property x() As Integer
        Get
            Return P_x
        End Get
        Set(ByVal value As Integer)
            P_x = value
        End Set
    End Property
    Public Property y() As Integer
        Get
            Return P_y
        End Get
        Set(ByVal value As Integer)
            P_y = value
        End Set
    End Property
    Public Property factor() As Integer
        Get
            Return P_factor
        End Get
        Set(ByVal value As Integer)
            P_factor = value
        End Set
    End Property
    Public Property Text() As String
        Get
            Return P_Text
        End Get
        Set(ByVal value As String)
            P_Text = value
        End Set
    End Property
End Class
