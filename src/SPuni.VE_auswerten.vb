' Parses the fixed-layout text in VE and spreads it over the form's controls. Each field is found
' by searching VE for its tag and then cutting a fixed number of characters at a set offset after
' the tag. Switch-width values are looked up by text in ListView1, and the image at the same
' position in ImageList1 is shown beside them, or cleared when no item matches. Four time blocks
' (SZ1 to SZ4) share one layout that is read at offsets from their own tag. ListView1 and
' ImageList1 must be filled in matching order before this runs, and Spannung is set last.
Partial Public Class SPuni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False only when VE is empty, and True once every field has been written. CInt raises
    ''' an exception on text that is not a number, and the calls outside the Try blocks do not catch
    ''' it. In that case the controls filled so far keep their new values, and the exception passes
    ''' to the caller.
    ''' </summary>
    Public Function VE_auswerten() As Boolean
        ' Position returned by InStr for the current tag; later reused as the base for the offsets
        ' inside each SZ block.
        Dim Index As Integer
        ' Position reached in ListView1 during the item search, or 256 when the search ended in an
        ' exception.
        Dim Abstand As Integer
        Dim temp_str As String
        Dim temp_int As Integer


        ' The controls keep whatever they showed before, because no field is touched.
        If VE = "" Then Return False


        ' InStr is 1-based, compares case-insensitively with CompareMethod.Text, and finds the
        ' first match only. Index + 3 skips the two tag letters and one character after them. For
        ' example, a tag at position 10 gives a value at positions 13 to 15.
        Index = InStr(VE, "SU", CompareMethod.Text)
        ' The three characters are copied as they stand, so leading zeros stay in SU and SO.
        SU.Text = Mid(VE, Index + 3, 3)


        Index = InStr(VE, "SO", CompareMethod.Text)
        SO.Text = Mid(VE, Index + 3, 3)

        Index = InStr(VE, "SB", CompareMethod.Text)
        temp_str = Mid(VE, Index + 3, 3)
        ' Any non-zero value ticks the box, e.g. "000" unticks it and "001" or "010" ticks it.
        If CInt(temp_str) = 0 Then
            blinkend.CheckState = CheckState.Unchecked
        Else
            blinkend.CheckState = CheckState.Checked
        End If

        Index = InStr(VE, "SN", CompareMethod.Text)
        temp_str = Mid(VE, Index + 3, 3)
        If CInt(temp_str) = 0 Then
            Bidirekt_CheckBox.CheckState = CheckState.Unchecked
        Else
            Bidirekt_CheckBox.CheckState = CheckState.Checked
        End If

        ' Three-letter tags need Index + 4 to skip the tag and the character after it.
        Index = InStr(VE, "SL1", CompareMethod.Text)
        SL1.Text = Mid(VE, Index + 4, 3)


        Index = InStr(VE, "SL2", CompareMethod.Text)
        SL2.Text = Mid(VE, Index + 4, 3)


        Index = InStr(VE, "SW0", CompareMethod.Text)
        ' Round-tripping through CInt and CStr drops leading zeros, e.g. "007" becomes "7". The
        ' ListView search below then compares "7" with the item text.
        SW0.Text = CStr(CInt(Mid(VE, Index + 4, 3)))

        ' Walks the items one by one until an item's text equals the value. If none matches,
        ' reading past the last item throws an exception, and the Catch turns that into the marker
        ' 256. Any other exception here is also read as not found.
        Try
            Abstand = 0
            While ListView1.Items.Item(Abstand).Text <> SW0.Text
                Abstand = Abstand + 1
            End While
        Catch err As Exception
            Abstand = 256
        End Try


        ' Abstand is used directly as an index into ImageList1, so item k in ListView1 is shown
        ' with image k.
        If Abstand <> 256 Then
            SW0PicBox.Image = ImageList1.Images.Item(Abstand)
        Else
            SW0PicBox.Image = Nothing
        End If


        ' Same steps as SW0: the value is stripped of zeros, searched in ListView1, and its image
        ' is set or cleared.
        Index = InStr(VE, "SW1", CompareMethod.Text)
        SW1.Text = CStr(CInt(Mid(VE, Index + 4, 3)))


        Try
            Abstand = 0
            While ListView1.Items.Item(Abstand).Text <> SW1.Text
                Abstand = Abstand + 1
            End While
        Catch err As Exception
            Abstand = 256
        End Try


        If Abstand <> 256 Then
            SW1PicBox.Image = ImageList1.Images.Item(Abstand)
        Else
            SW1PicBox.Image = Nothing
        End If

        Index = InStr(VE, "SW2", CompareMethod.Text)
        SW2.Text = CStr(CInt(Mid(VE, Index + 4, 3)))


        Try
            Abstand = 0
            While ListView1.Items.Item(Abstand).Text <> SW2.Text
                Abstand = Abstand + 1
            End While
        Catch err As Exception
            Abstand = 256
        End Try


        If Abstand <> 256 Then
            SW2PicBox.Image = ImageList1.Images.Item(Abstand)
        Else
            SW2PicBox.Image = Nothing
        End If

        Index = InStr(VE, "SW3", CompareMethod.Text)
        ' SW3 packs three on/off flags as decimal digits. The hundreds digit drives SPMode0, the
        ' tens digit SPMode1, and the ones digit SPMode2.
        temp_str = Mid(VE, Index + 4, 3)                        'SP-Modi
        temp_int = CInt(temp_str)

        ' Each step takes off the digit it has read, so the next test only sees the lower digits.
        ' For example, 101 gives Mode0 checked and leaves 1, then Mode1 unchecked, then Mode2
        ' checked.
        If temp_int < 100 Then
            SPMode0.CheckState = CheckState.Unchecked
        Else
            SPMode0.CheckState = CheckState.Checked
            temp_int = temp_int - 100
        End If
        If temp_int < 10 Then
            SPMode1.CheckState = CheckState.Unchecked
        Else
            SPMode1.CheckState = CheckState.Checked
            temp_int = temp_int - 10
        End If
        If temp_int < 1 Then
            SPMode2.CheckState = CheckState.Unchecked
        Else
            SPMode2.CheckState = CheckState.Checked
        End If


        ' Index now marks the start of the SZ1 block, and all reads up to the SZ2 search are taken
        ' relative to it. The state character is at +4, the time text at +6 (5 chars), the mode
        ' digits at +15, and the three switch widths at +22, +29 and +36 (3 chars each).
        Index = InStr(VE, "SZ1", CompareMethod.Text) 'Zeit 1 anzeigen
        temp_str = Mid(VE, Index + 4, 1)
        ' The state character sets two boxes. "0" ticks both Zeit1DisplayAUS and Zeit1CheckBox,
        ' "1" ticks only Zeit1CheckBox, and any other character unticks both. The time text is
        ' copied in every case.
        Select Case temp_str

            Case "0"
                Zeit1DisplayAUS.CheckState = CheckState.Checked
                temp_str = Mid(VE, Index + 6, 5)
                Zeit1.Text = temp_str
                Zeit1CheckBox.CheckState = CheckState.Checked
            Case "1"
                Zeit1DisplayAUS.CheckState = CheckState.Unchecked
                temp_str = Mid(VE, Index + 6, 5)
                Zeit1.Text = temp_str
                Zeit1CheckBox.CheckState = CheckState.Checked

            ' This also covers the case where the block ends before +4, when Mid returns an empty
            ' string.
            Case Else
                Zeit1DisplayAUS.CheckState = CheckState.Unchecked
                temp_str = Mid(VE, Index + 6, 5)
                Zeit1.Text = temp_str
                Zeit1CheckBox.CheckState = CheckState.Unchecked

        End Select


        ' The same hundreds/tens/ones split as SW3, applied to the block's own mode field at +15.
        temp_int = CInt(Mid(VE, Index + 15, 3))                        'SP-Modi
        If temp_int < 100 Then
            Z1SPMode0.CheckState = CheckState.Unchecked
        Else
            Z1SPMode0.CheckState = CheckState.Checked
            temp_int = temp_int - 100
        End If
        If temp_int < 10 Then
            Z1SPMode1.CheckState = CheckState.Unchecked
        Else
            Z1SPMode1.CheckState = CheckState.Checked
            temp_int = temp_int - 10
        End If
        If temp_int < 1 Then
            Z1SPMode2.CheckState = CheckState.Unchecked
        Else
            Z1SPMode2.CheckState = CheckState.Checked
        End If

        ' The Integer result is turned back into text when it is assigned to Text. Leading zeros
        ' are dropped here just as CStr drops them for SW0.
        Z1SW0.Text = CInt(Mid(VE, Index + 22, 3))

        Try
            Abstand = 0
            While ListView1.Items.Item(Abstand).Text <> Z1SW0.Text   ' Z1 Schaltweite
                Abstand = Abstand + 1
            End While
        Catch err As Exception
            Abstand = 256
        End Try


        If Abstand <> 256 Then
            Z1SW0PicBox.Image = ImageList1.Images.Item(Abstand)
        Else
            Z1SW0PicBox.Image = Nothing
        End If

        ' Second switch width of the block, seven characters after the first, handled the same way
        ' as Z1SW0.
        Z1SW1.Text = CInt(Mid(VE, Index + 29, 3))

        Try
            Abstand = 0
            While ListView1.Items.Item(Abstand).Text <> Z1SW1.Text   ' Z1 Schaltweite
                Abstand = Abstand + 1
            End While
        Catch err As Exception
            Abstand = 256
        End Try


        If Abstand <> 256 Then
            Z1SW1PicBox.Image = ImageList1.Images.Item(Abstand)
        Else
            Z1SW1PicBox.Image = Nothing
        End If

        ' Third switch width at +36, which completes the three widths spaced seven apart.
        Z1SW2.Text = CInt(Mid(VE, Index + 36, 3))     ' Z1 Schaltweite

        Try
            Abstand = 0
            While ListView1.Items.Item(Abstand).Text <> Z1SW2.Text
                Abstand = Abstand + 1
            End While
        Catch err As Exception
            Abstand = 256
        End Try


        If Abstand <> 256 Then
            Z1SW2PicBox.Image = ImageList1.Images.Item(Abstand)
        Else
            Z1SW2PicBox.Image = Nothing
        End If

        ' Index is set again here, so from this line on every offset refers to the SZ2 tag and no
        ' longer to SZ1.
        Index = InStr(VE, "SZ2", CompareMethod.Text) ' Zeit 2 anzeigen
        temp_str = Mid(VE, Index + 4, 1)
        ' The same three-way state rule as SZ1, applied to the Zeit2 controls.
        Select Case temp_str

            Case "0"
                Zeit2DisplayAUS.CheckState = CheckState.Checked
                temp_str = Mid(VE, Index + 6, 5)
                Zeit2.Text = temp_str
                Zeit2CheckBox.CheckState = CheckState.Checked

            Case "1"
                Zeit2DisplayAUS.CheckState = CheckState.Unchecked
                temp_str = Mid(VE, Index + 6, 5)
                Zeit2.Text = temp_str
                Zeit2CheckBox.CheckState = CheckState.Checked

            Case Else
                Zeit2DisplayAUS.CheckState = CheckState.Unchecked
                temp_str = Mid(VE, Index + 6, 5)
                Zeit2.Text = temp_str
                Zeit2CheckBox.CheckState = CheckState.Unchecked

        End Select


        ' Mode digits for block 2, with the same subtract-and-test steps as SW3.
        temp_int = CInt(Mid(VE, Index + 15, 3))                        'SP-Modi
        If temp_int < 100 Then
            Z2SPMode0.CheckState = CheckState.Unchecked
        Else
            Z2SPMode0.CheckState = CheckState.Checked
            temp_int = temp_int - 100
        End If
        If temp_int < 10 Then
            Z2SPMode1.CheckState = CheckState.Unchecked
        Else
            Z2SPMode1.CheckState = CheckState.Checked
            temp_int = temp_int - 10
        End If
        If temp_int < 1 Then
            Z2SPMode2.CheckState = CheckState.Unchecked
        Else
            Z2SPMode2.CheckState = CheckState.Checked
        End If


        ' Each Z2 width goes through the same strip, search and image steps as in block 1.
        Z2SW0.Text = CInt(Mid(VE, Index + 22, 3))

        Try
            Abstand = 0
            While ListView1.Items.Item(Abstand).Text <> Z2SW0.Text  ' Z2 Schaltweite
                Abstand = Abstand + 1
            End While
        Catch err As Exception
            Abstand = 256
        End Try


        If Abstand <> 256 Then
            Z2SW0PicBox.Image = ImageList1.Images.Item(Abstand)
        Else
            Z2SW0PicBox.Image = Nothing
        End If

        Z2SW1.Text = CInt(Mid(VE, Index + 29, 3))

        Try
            Abstand = 0
            While ListView1.Items.Item(Abstand).Text <> Z2SW1.Text  ' Z2 Schaltweite
                Abstand = Abstand + 1
            End While
        Catch err As Exception
            Abstand = 256
        End Try


        If Abstand <> 256 Then
            Z2SW1PicBox.Image = ImageList1.Images.Item(Abstand)
        Else
            Z2SW1PicBox.Image = Nothing
        End If

        Z2SW2.Text = CInt(Mid(VE, Index + 36, 3))

        Try
            Abstand = 0
            While ListView1.Items.Item(Abstand).Text <> Z2SW2.Text   ' Z2 Schaltweite
                Abstand = Abstand + 1
            End While
        Catch err As Exception
            Abstand = 256
        End Try


        If Abstand <> 256 Then
            Z2SW2PicBox.Image = ImageList1.Images.Item(Abstand)
        Else
            Z2SW2PicBox.Image = Nothing
        End If

        ' SZ3 uses the same layout, with offsets now taken from this tag.
        Index = InStr(VE, "SZ3", CompareMethod.Text) ' Zeit 3 anzeigen
        temp_str = Mid(VE, Index + 4, 1)
        ' "0" ticks both boxes, "1" ticks only Zeit3CheckBox, and any other character unticks
        ' both.
        Select Case temp_str

            Case "0"
                Zeit3DisplayAUS.CheckState = CheckState.Checked
                temp_str = Mid(VE, Index + 6, 5)
                Zeit3.Text = temp_str
                Zeit3CheckBox.CheckState = CheckState.Checked

            Case "1"
                Zeit3DisplayAUS.CheckState = CheckState.Unchecked
                temp_str = Mid(VE, Index + 6, 5)
                Zeit3.Text = temp_str
                Zeit3CheckBox.CheckState = CheckState.Checked

            Case Else
                Zeit3DisplayAUS.CheckState = CheckState.Unchecked
                temp_str = Mid(VE, Index + 6, 5)
                Zeit3.Text = temp_str
                Zeit3CheckBox.CheckState = CheckState.Unchecked

        End Select

        ' Mode digits for block 3 at +15.
        temp_int = CInt(Mid(VE, Index + 15, 3))                        'SP-Modi
        If temp_int < 100 Then
            Z3SPMode0.CheckState = CheckState.Unchecked
        Else
            Z3SPMode0.CheckState = CheckState.Checked
            temp_int = temp_int - 100
        End If
        If temp_int < 10 Then
            Z3SPMode1.CheckState = CheckState.Unchecked
        Else
            Z3SPMode1.CheckState = CheckState.Checked
            temp_int = temp_int - 10
        End If
        If temp_int < 1 Then
            Z3SPMode2.CheckState = CheckState.Unchecked
        Else
            Z3SPMode2.CheckState = CheckState.Checked
        End If


        ' The three widths of block 3 sit at +22, +29 and +36.
        Z3SW0.Text = CInt(Mid(VE, Index + 22, 3))

        Try
            Abstand = 0
            While ListView1.Items.Item(Abstand).Text <> Z3SW0.Text  ' Z3 Schaltweite
                Abstand = Abstand + 1
            End While
        Catch err As Exception
            Abstand = 256
        End Try


        If Abstand <> 256 Then
            Z3SW0PicBox.Image = ImageList1.Images.Item(Abstand)
        Else
            Z3SW0PicBox.Image = Nothing
        End If

        Z3SW1.Text = CInt(Mid(VE, Index + 29, 3))

        Try
            Abstand = 0
            While ListView1.Items.Item(Abstand).Text <> Z3SW1.Text  ' Z3 Schaltweite
                Abstand = Abstand + 1
            End While
        Catch err As Exception
            Abstand = 256
        End Try


        If Abstand <> 256 Then
            Z3SW1PicBox.Image = ImageList1.Images.Item(Abstand)
        Else
            Z3SW1PicBox.Image = Nothing
        End If

        Z3SW2.Text = CInt(Mid(VE, Index + 36, 3))

        Try
            Abstand = 0
            While ListView1.Items.Item(Abstand).Text <> Z3SW2.Text  ' Z3 Schaltweite
                Abstand = Abstand + 1
            End While
        Catch err As Exception
            Abstand = 256
        End Try


        If Abstand <> 256 Then
            Z3SW2PicBox.Image = ImageList1.Images.Item(Abstand)
        Else
            Z3SW2PicBox.Image = Nothing
        End If

        ' SZ4 is the last time block and uses the same offsets from its own tag.
        Index = InStr(VE, "SZ4", CompareMethod.Text) ' Zeit 4 anzeigen
        temp_str = Mid(VE, Index + 4, 1)
        Select Case temp_str

            Case "0"
                Zeit4DisplayAUS.CheckState = CheckState.Checked
                temp_str = Mid(VE, Index + 6, 5)
                Zeit4.Text = temp_str
                Zeit4CheckBox.CheckState = CheckState.Checked

            Case "1"
                Zeit4DisplayAUS.CheckState = CheckState.Unchecked
                temp_str = Mid(VE, Index + 6, 5)
                Zeit4.Text = temp_str
                Zeit4CheckBox.CheckState = CheckState.Checked

            Case Else
                Zeit4DisplayAUS.CheckState = CheckState.Unchecked
                temp_str = Mid(VE, Index + 6, 5)
                Zeit4.Text = temp_str
                Zeit4CheckBox.CheckState = CheckState.Unchecked

        End Select


        ' Mode digits for block 4, with the same hundreds/tens/ones split.
        temp_int = CInt(Mid(VE, Index + 15, 3))                        'SP-Modi
        If temp_int < 100 Then
            Z4SPMode0.CheckState = CheckState.Unchecked
        Else
            Z4SPMode0.CheckState = CheckState.Checked
            temp_int = temp_int - 100
        End If
        If temp_int < 10 Then
            Z4SPMode1.CheckState = CheckState.Unchecked
        Else
            Z4SPMode1.CheckState = CheckState.Checked
            temp_int = temp_int - 10
        End If
        If temp_int < 1 Then
            Z4SPMode2.CheckState = CheckState.Unchecked
        Else
            Z4SPMode2.CheckState = CheckState.Checked
        End If

        ' The widths of block 4 set or clear Z4SW0PicBox to Z4SW2PicBox in the same way as the
        ' earlier blocks.
        Z4SW0.Text = CInt(Mid(VE, Index + 22, 3))

        Try
            Abstand = 0
            While ListView1.Items.Item(Abstand).Text <> Z4SW0.Text  ' Z4 Schaltweite
                Abstand = Abstand + 1
            End While
        Catch err As Exception
            Abstand = 256
        End Try


        If Abstand <> 256 Then
            Z4SW0PicBox.Image = ImageList1.Images.Item(Abstand)
        Else
            Z4SW0PicBox.Image = Nothing
        End If


        Z4SW1.Text = CInt(Mid(VE, Index + 29, 3))

        Try
            Abstand = 0
            While ListView1.Items.Item(Abstand).Text <> Z4SW1.Text   ' Z4 Schaltweite
                Abstand = Abstand + 1
            End While
        Catch err As Exception
            Abstand = 256
        End Try


        If Abstand <> 256 Then
            Z4SW1PicBox.Image = ImageList1.Images.Item(Abstand)
        Else
            Z4SW1PicBox.Image = Nothing
        End If

        Z4SW2.Text = CInt(Mid(VE, Index + 36, 3))

        Try
            Abstand = 0
            While ListView1.Items.Item(Abstand).Text <> Z4SW2.Text  ' Z4 Schaltweite
                Abstand = Abstand + 1
            End While
        Catch err As Exception
            Abstand = 256
        End Try


        If Abstand <> 256 Then
            Z4SW2PicBox.Image = ImageList1.Images.Item(Abstand)
        Else
            Z4SW2PicBox.Image = Nothing
        End If

        ' InStr looks for the two-character text "U=" and takes its first match,
        ' case-insensitively.
        Index = InStr(VE, "U=", CompareMethod.Text)
        ' Index + 1 is the position of the "=" itself, so the six characters copied into Spannung
        ' begin with that "=".
        Spannung = Mid(VE, Index + 1, 6)
        Return True
    End Function


End Class
