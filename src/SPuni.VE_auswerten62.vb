' Fills the form's controls from the tagged text in VE, the form-level string read here. For each
' tag the code finds the first match, ignoring case, and reads fixed-width fields at set offsets
' from the tag's start. Numeric fields become check states, digit flags, weekday bitmasks or
' images. Image lookups match the field text against ListView1 items and show the ImageList1
' picture at the same index. Each block searches from the start of VE again, so the tags can come
' in any order.
Option Strict Off
Option Explicit On
Partial Public Class SPuni
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Returns False only for an empty VE and True once every field is applied; a non-numeric field
	''' makes CInt throw out of the function, leaving the controls set before it already changed.
	''' </summary>
	Public Function VE_auswerten62() As Boolean
		
		' SWpics holds the index found in ListView1, with 256 meaning not found; parsen and zw1
		' are worked down digit by digit; zw2 is the bit index for the weekday list boxes.
		Dim SWpics, parsen As Integer
		Dim snr As String
		Dim zw1, zw2 As Integer
		Dim suchen As Integer
		
		
		
		' Returning early here leaves every control untouched.
		If VE = "" Then
			VE_auswerten62 = False
			Exit Function
		End If
		
		
		' InStr is 1-based and returns 0 when the tag is absent, so a missing tag makes the read
		' start at position 3 of VE.
		suchen = InStr(VE, "WT=", CompareMethod.Text)
		' Only the single character after "WT=" is read, so the value must be one digit.
		Wochentag = CInt(Mid(VE, suchen + 3, 1))
		
		
		suchen = InStr(VE, "SU", CompareMethod.Text)
		' Two-letter tags sit at offset +3 (tag plus one separator); the three characters are
		' copied as text, so leading zeros stay.
		SU.Text = Mid(VE, suchen + 3, 3)
		
		suchen = InStr(VE, "SO", CompareMethod.Text)
		SO.Text = Mid(VE, suchen + 3, 3)
		
		suchen = InStr(VE, "SWZ", CompareMethod.Text)
		snr = Mid(VE, suchen + 4, 3)
		' Three-letter tags use offset +4; any non-zero value, such as "001", checks the box.
		If CInt(snr) = 0 Then Sommerzeit_CheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Else Sommerzeit_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
		
		
		
		suchen = InStr(VE, "SB", CompareMethod.Text)
		snr = Mid(VE, suchen + 3, 3)
		' When SB is zero only blinkend is cleared; Blinken_SL2_CheckBox keeps whatever state it
		' had before.
		If CInt(snr) = 0 Then
			blinkend.CheckState = System.Windows.Forms.CheckState.Unchecked
		Else
			blinkend.CheckState = System.Windows.Forms.CheckState.Checked
			' The threshold is strict: 065 checks Blinken_SL2_CheckBox, 064 clears it.
			If CInt(snr) > 64 Then Blinken_SL2_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked Else Blinken_SL2_CheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		suchen = InStr(VE, "SN", CompareMethod.Text)
		snr = Mid(VE, suchen + 3, 3)
		If CInt(snr) = 0 Then Bidirekt_CheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Else Bidirekt_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
		
		
		suchen = InStr(VE, "SL1", CompareMethod.Text)
		' Copied raw like SU and SO, with no numeric conversion.
		SL1.Text = Mid(VE, suchen + 4, 3)
		
		suchen = InStr(VE, "SL2", CompareMethod.Text)
		SL2.Text = Mid(VE, suchen + 4, 3)
		
		suchen = InStr(VE, "SW0", CompareMethod.Text)
		' Going through CInt and back to text strips leading zeros, so "007" becomes "7" and can
		' equal a ListView1 item's text.
		SW0.Text = CStr(CInt(Mid(VE, suchen + 4, 3)))
		Try
			SWpics = 0
			' Linear scan from item 0; when no item matches, the index runs past the end and the
			' item access throws, which ends the loop.
			Do While ListView1.Items.Item(SWpics).Text <> SW0.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			' 256 is a sentinel for not found; the exception itself is discarded.
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			' Relies on ImageList1 holding the images in the same order as the ListView1 items.
			SW0PicBox.Image = ImageList1.Images(SWpics)
		Else
			SW0PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		
		
		suchen = InStr(VE, "SW1", CompareMethod.Text)
		SW1.Text = CStr(CInt(Mid(VE, suchen + 4, 3)))
		Try
			SWpics = 0
			Do While ListView1.Items.Item(SWpics).Text <> SW1.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			SW1PicBox.Image = ImageList1.Images(SWpics)
		Else
			' Not found clears the picture box, so a stale image from an earlier call does not
			' stay.
			SW1PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		
		
		suchen = InStr(VE, "SW2", CompareMethod.Text)
		SW2.Text = CStr(CInt(Mid(VE, suchen + 4, 3)))
		Try
			SWpics = 0
			Do While ListView1.Items.Item(SWpics).Text <> SW2.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			SW2PicBox.Image = ImageList1.Images(SWpics)
		Else
			SW2PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		
		
		
		suchen = InStr(VE, "SW3", CompareMethod.Text)
		snr = Mid(VE, suchen + 4, 3)
		' The three decimal digits of this field are read as three flags: hundreds, tens and
		' units.
		parsen = CInt(snr)
		' Example: 101 is at least 100, so SPMode0 is checked and parsen drops to 1.
		If parsen < 100 Then SPMode0.CheckState = System.Windows.Forms.CheckState.Unchecked Else SPMode0.CheckState = System.Windows.Forms.CheckState.Checked
		If parsen < 100 Then
		Else
			parsen = parsen - 100
		End If
		' Continuing 101: parsen is 1, below 10, so SPMode1 is unchecked and nothing is
		' subtracted.
		If parsen < 10 Then SPMode1.CheckState = System.Windows.Forms.CheckState.Unchecked Else SPMode1.CheckState = System.Windows.Forms.CheckState.Checked
		If parsen < 10 Then
		Else
			parsen = parsen - 10
		End If
		' Continuing 101: 1 is not below 1, so SPMode2 is checked; 011 would give unchecked,
		' checked, checked.
		If parsen < 1 Then SPMode2.CheckState = System.Windows.Forms.CheckState.Unchecked Else SPMode2.CheckState = System.Windows.Forms.CheckState.Checked
		
		
		
		suchen = InStr(VE, "SZ1", CompareMethod.Text)
		' Each SZ block is laid out from the tag's position p: one flag character at p+4, a
		' 5-character text at p+6, then 3-digit numbers at p+15, p+22, p+29, p+36 and p+43, each 7
		' apart.
		snr = Mid(VE, suchen + 4, 1)
		' "0" checks both boxes, "1" checks only Zeit1CheckBox, and any other character, including
		' a blank one from a short VE, clears both.
		Select Case snr
			Case "0"
				Zeit1DisplayAUS.CheckState = System.Windows.Forms.CheckState.Checked
				Zeit1CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
			Case "1"
				Zeit1DisplayAUS.CheckState = System.Windows.Forms.CheckState.Unchecked
				Zeit1CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
			Case Else
				Zeit1DisplayAUS.CheckState = System.Windows.Forms.CheckState.Unchecked
				Zeit1CheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
		End Select
		
		' Copied as text without any check of its format.
		snr = Mid(VE, suchen + 4 + 2, 5)
		Zeit1.Text = snr
		
		' A 3-digit bitmask for the seven items of Zeit1ListBox, with bit 0 for the first item.
		zw1 = CInt(Mid(VE, suchen + 4 + 11, 3))
		For zw2 = 0 To 6
			' Each item is cleared first, so the list shows exactly the bits of the current value.
			Zeit1ListBox.SetItemChecked(zw2, False)
			' With Option Strict Off, 2 ^ zw2 is converted to an integer for And, and any non-zero
			' result counts as True; e.g. 005 (binary 101) checks items 0 and 2, and bits above 6
			' are ignored.
			If zw1 And 2 ^ zw2 Then Zeit1ListBox.SetItemChecked(zw2, True)
		Next zw2
		
		
		' Same hundreds/tens/units flag decoding as the SW3 field, applied to the Z1SPMode boxes.
		zw1 = CInt(Mid(VE, suchen + 4 + 18, 3))
		If zw1 < 100 Then Z1SPMode0.CheckState = System.Windows.Forms.CheckState.Unchecked Else Z1SPMode0.CheckState = System.Windows.Forms.CheckState.Checked
		If zw1 < 100 Then
		Else
			zw1 = zw1 - 100
		End If
		If zw1 < 10 Then Z1SPMode1.CheckState = System.Windows.Forms.CheckState.Unchecked Else Z1SPMode1.CheckState = System.Windows.Forms.CheckState.Checked
		If zw1 < 10 Then
		Else
			zw1 = zw1 - 10
		End If
		If zw1 < 1 Then Z1SPMode2.CheckState = System.Windows.Forms.CheckState.Unchecked Else Z1SPMode2.CheckState = System.Windows.Forms.CheckState.Checked
		
		
		'****************
		
		Z1SW0.Text = CStr(CInt(Mid(VE, suchen + 4 + 25, 3)))
		' The three numbers at p+29, p+36 and p+43 go through the same strip-zeros and ListView1
		' lookup as SW0, filling Z1SW0 to Z1SW2 and their picture boxes.
		Try
			SWpics = 0
			Do While ListView1.Items.Item(SWpics).Text <> Z1SW0.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			Z1SW0PicBox.Image = ImageList1.Images(SWpics)
		Else
			Z1SW0PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		
		Z1SW1.Text = CStr(CInt(Mid(VE, suchen + 4 + 32, 3)))
		Try
			SWpics = 0
			' A fresh scan from index 0 for each field; SWpics is reset before every search, so
			' one field's result never carries over.
			Do While ListView1.Items.Item(SWpics).Text <> Z1SW1.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			Z1SW1PicBox.Image = ImageList1.Images(SWpics)
		Else
			Z1SW1PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		
		Z1SW2.Text = CStr(CInt(Mid(VE, suchen + 4 + 39, 3)))
		Try
			SWpics = 0
			Do While ListView1.Items.Item(SWpics).Text <> Z1SW2.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			Z1SW2PicBox.Image = ImageList1.Images(SWpics)
		Else
			Z1SW2PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		
		'********************************
		
		suchen = InStr(VE, "SZ2", CompareMethod.Text)
		' The SZ2 to SZ5 blocks repeat the SZ1 layout and offsets exactly, each writing only its
		' own Zeit and Z controls.
		snr = Mid(VE, suchen + 4, 1)
		Select Case snr
			Case "0"
				Zeit2DisplayAUS.CheckState = System.Windows.Forms.CheckState.Checked
				Zeit2CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
			Case "1"
				Zeit2DisplayAUS.CheckState = System.Windows.Forms.CheckState.Unchecked
				Zeit2CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
			Case Else
				Zeit2DisplayAUS.CheckState = System.Windows.Forms.CheckState.Unchecked
				Zeit2CheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
		End Select
		
		snr = Mid(VE, suchen + 4 + 2, 5)
		Zeit2.Text = snr
		
		' Zeit2ListBox must have at least seven items, or SetItemChecked throws for the missing
		' index.
		zw1 = CInt(Mid(VE, suchen + 4 + 11, 3))
		For zw2 = 0 To 6
			Zeit2ListBox.SetItemChecked(zw2, False)
			If zw1 And 2 ^ zw2 Then Zeit2ListBox.SetItemChecked(zw2, True)
		Next zw2
		
		
		zw1 = CInt(Mid(VE, suchen + 4 + 18, 3))
		If zw1 < 100 Then Z2SPMode0.CheckState = System.Windows.Forms.CheckState.Unchecked Else Z2SPMode0.CheckState = System.Windows.Forms.CheckState.Checked
		If zw1 < 100 Then
		Else
			zw1 = zw1 - 100
		End If
		If zw1 < 10 Then Z2SPMode1.CheckState = System.Windows.Forms.CheckState.Unchecked Else Z2SPMode1.CheckState = System.Windows.Forms.CheckState.Checked
		If zw1 < 10 Then
		Else
			zw1 = zw1 - 10
		End If
		If zw1 < 1 Then Z2SPMode2.CheckState = System.Windows.Forms.CheckState.Unchecked Else Z2SPMode2.CheckState = System.Windows.Forms.CheckState.Checked
		
		
		'****************
		
		Z2SW0.Text = CStr(CInt(Mid(VE, suchen + 4 + 25, 3)))
		Try
			SWpics = 0
			Do While ListView1.Items.Item(SWpics).Text <> Z2SW0.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			Z2SW0PicBox.Image = ImageList1.Images(SWpics)
		Else
			Z2SW0PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		
		Z2SW1.Text = CStr(CInt(Mid(VE, suchen + 4 + 32, 3)))
		Try
			SWpics = 0
			Do While ListView1.Items.Item(SWpics).Text <> Z2SW1.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			Z2SW1PicBox.Image = ImageList1.Images(SWpics)
		Else
			Z2SW1PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		
		Z2SW2.Text = CStr(CInt(Mid(VE, suchen + 4 + 39, 3)))
		Try
			SWpics = 0
			Do While ListView1.Items.Item(SWpics).Text <> Z2SW2.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			Z2SW2PicBox.Image = ImageList1.Images(SWpics)
		Else
			Z2SW2PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		
		'********************************
		
		suchen = InStr(VE, "SZ3", CompareMethod.Text)
		' The suchen value found for this tag is reused for all of this block's offsets until the
		' next tag search replaces it.
		snr = Mid(VE, suchen + 4, 1)
		Select Case snr
			Case "0"
				Zeit3DisplayAUS.CheckState = System.Windows.Forms.CheckState.Checked
				Zeit3CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
			Case "1"
				Zeit3DisplayAUS.CheckState = System.Windows.Forms.CheckState.Unchecked
				Zeit3CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
			Case Else
				Zeit3DisplayAUS.CheckState = System.Windows.Forms.CheckState.Unchecked
				Zeit3CheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
		End Select
		
		snr = Mid(VE, suchen + 4 + 2, 5)
		Zeit3.Text = snr
		
		zw1 = CInt(Mid(VE, suchen + 4 + 11, 3))
		For zw2 = 0 To 6
			Zeit3ListBox.SetItemChecked(zw2, False)
			If zw1 And 2 ^ zw2 Then Zeit3ListBox.SetItemChecked(zw2, True)
		Next zw2
		
		
		zw1 = CInt(Mid(VE, suchen + 4 + 18, 3))
		If zw1 < 100 Then Z3SPMode0.CheckState = System.Windows.Forms.CheckState.Unchecked Else Z3SPMode0.CheckState = System.Windows.Forms.CheckState.Checked
		If zw1 < 100 Then
		Else
			zw1 = zw1 - 100
		End If
		If zw1 < 10 Then Z3SPMode1.CheckState = System.Windows.Forms.CheckState.Unchecked Else Z3SPMode1.CheckState = System.Windows.Forms.CheckState.Checked
		If zw1 < 10 Then
		Else
			zw1 = zw1 - 10
		End If
		If zw1 < 1 Then Z3SPMode2.CheckState = System.Windows.Forms.CheckState.Unchecked Else Z3SPMode2.CheckState = System.Windows.Forms.CheckState.Checked
		
		
		'****************
		
		Z3SW0.Text = CStr(CInt(Mid(VE, suchen + 4 + 25, 3)))
		Try
			SWpics = 0
			' The text compare here is the ordinary string compare, so "07" and "7" differ; the
			' CInt round trip above keeps the formats consistent.
			Do While ListView1.Items.Item(SWpics).Text <> Z3SW0.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			Z3SW0PicBox.Image = ImageList1.Images(SWpics)
		Else
			Z3SW0PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		
		Z3SW1.Text = CStr(CInt(Mid(VE, suchen + 4 + 32, 3)))
		Try
			SWpics = 0
			Do While ListView1.Items.Item(SWpics).Text <> Z3SW1.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			Z3SW1PicBox.Image = ImageList1.Images(SWpics)
		Else
			Z3SW1PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		
		Z3SW2.Text = CStr(CInt(Mid(VE, suchen + 4 + 39, 3)))
		Try
			SWpics = 0
			Do While ListView1.Items.Item(SWpics).Text <> Z3SW2.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			Z3SW2PicBox.Image = ImageList1.Images(SWpics)
		Else
			Z3SW2PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		
		'********************************
		
		suchen = InStr(VE, "SZ4", CompareMethod.Text)
		' If "SZ4" is absent, suchen is 0 and every field of this block is read from the start of
		' VE.
		snr = Mid(VE, suchen + 4, 1)
		Select Case snr
			Case "0"
				Zeit4DisplayAUS.CheckState = System.Windows.Forms.CheckState.Checked
				Zeit4CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
			Case "1"
				Zeit4DisplayAUS.CheckState = System.Windows.Forms.CheckState.Unchecked
				Zeit4CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
			Case Else
				Zeit4DisplayAUS.CheckState = System.Windows.Forms.CheckState.Unchecked
				Zeit4CheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
		End Select
		
		snr = Mid(VE, suchen + 4 + 2, 5)
		Zeit4.Text = snr
		
		zw1 = CInt(Mid(VE, suchen + 4 + 11, 3))
		For zw2 = 0 To 6
			Zeit4ListBox.SetItemChecked(zw2, False)
			If zw1 And 2 ^ zw2 Then Zeit4ListBox.SetItemChecked(zw2, True)
		Next zw2
		
		
		zw1 = CInt(Mid(VE, suchen + 4 + 18, 3))
		If zw1 < 100 Then Z4SPMode0.CheckState = System.Windows.Forms.CheckState.Unchecked Else Z4SPMode0.CheckState = System.Windows.Forms.CheckState.Checked
		If zw1 < 100 Then
		Else
			zw1 = zw1 - 100
		End If
		If zw1 < 10 Then Z4SPMode1.CheckState = System.Windows.Forms.CheckState.Unchecked Else Z4SPMode1.CheckState = System.Windows.Forms.CheckState.Checked
		If zw1 < 10 Then
		Else
			zw1 = zw1 - 10
		End If
		If zw1 < 1 Then Z4SPMode2.CheckState = System.Windows.Forms.CheckState.Unchecked Else Z4SPMode2.CheckState = System.Windows.Forms.CheckState.Checked
		
		
		'****************
		
		Z4SW0.Text = CStr(CInt(Mid(VE, suchen + 4 + 25, 3)))
		Try
			SWpics = 0
			Do While ListView1.Items.Item(SWpics).Text <> Z4SW0.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			Z4SW0PicBox.Image = ImageList1.Images(SWpics)
		Else
			Z4SW0PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		
		Z4SW1.Text = CStr(CInt(Mid(VE, suchen + 4 + 32, 3)))
		Try
			SWpics = 0
			Do While ListView1.Items.Item(SWpics).Text <> Z4SW1.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			Z4SW1PicBox.Image = ImageList1.Images(SWpics)
		Else
			Z4SW1PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		
		Z4SW2.Text = CStr(CInt(Mid(VE, suchen + 4 + 39, 3)))
		Try
			SWpics = 0
			Do While ListView1.Items.Item(SWpics).Text <> Z4SW2.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			Z4SW2PicBox.Image = ImageList1.Images(SWpics)
		Else
			Z4SW2PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		
		'********************************
		
		suchen = InStr(VE, "SZ5", CompareMethod.Text)
		snr = Mid(VE, suchen + 4, 1)
		Select Case snr
			Case "0"
				Zeit5DisplayAUS.CheckState = System.Windows.Forms.CheckState.Checked
				Zeit5CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
			Case "1"
				Zeit5DisplayAUS.CheckState = System.Windows.Forms.CheckState.Unchecked
				Zeit5CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
			Case Else
				Zeit5DisplayAUS.CheckState = System.Windows.Forms.CheckState.Unchecked
				Zeit5CheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
		End Select
		
		snr = Mid(VE, suchen + 4 + 2, 5)
		Zeit5.Text = snr
		
		' Same 7-bit weekday mask as in the earlier blocks, applied to Zeit5ListBox.
		zw1 = CInt(Mid(VE, suchen + 4 + 11, 3))
		For zw2 = 0 To 6
			Zeit5ListBox.SetItemChecked(zw2, False)
			If zw1 And 2 ^ zw2 Then Zeit5ListBox.SetItemChecked(zw2, True)
		Next zw2
		
		
		zw1 = CInt(Mid(VE, suchen + 4 + 18, 3))
		If zw1 < 100 Then Z5SPMode0.CheckState = System.Windows.Forms.CheckState.Unchecked Else Z5SPMode0.CheckState = System.Windows.Forms.CheckState.Checked
		If zw1 < 100 Then
		Else
			zw1 = zw1 - 100
		End If
		If zw1 < 10 Then Z5SPMode1.CheckState = System.Windows.Forms.CheckState.Unchecked Else Z5SPMode1.CheckState = System.Windows.Forms.CheckState.Checked
		If zw1 < 10 Then
		Else
			zw1 = zw1 - 10
		End If
		If zw1 < 1 Then Z5SPMode2.CheckState = System.Windows.Forms.CheckState.Unchecked Else Z5SPMode2.CheckState = System.Windows.Forms.CheckState.Checked
		
		
		'****************
		
		Z5SW0.Text = CStr(CInt(Mid(VE, suchen + 4 + 25, 3)))
		Try
			SWpics = 0
			Do While ListView1.Items.Item(SWpics).Text <> Z5SW0.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			Z5SW0PicBox.Image = ImageList1.Images(SWpics)
		Else
			Z5SW0PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		
		Z5SW1.Text = CStr(CInt(Mid(VE, suchen + 4 + 32, 3)))
		Try
			SWpics = 0
			Do While ListView1.Items.Item(SWpics).Text <> Z5SW1.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			Z5SW1PicBox.Image = ImageList1.Images(SWpics)
		Else
			Z5SW1PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		
		' Last image lookup; from here only the U= field is left.
		Z5SW2.Text = CStr(CInt(Mid(VE, suchen + 4 + 39, 3)))
		Try
			SWpics = 0
			Do While ListView1.Items.Item(SWpics).Text <> Z5SW2.Text
				SWpics = SWpics + 1
			Loop
		Catch ex As Exception
			SWpics = 256
		End Try
		If SWpics <> 256 Then
			Z5SW2PicBox.Image = ImageList1.Images(SWpics)
		Else
			Z5SW2PicBox.Image = CType(Nothing, System.Drawing.Image)
		End If
		'********************************
		
		suchen = InStr(VE, "U=", CompareMethod.Text)
		' The offset is +1 from the position of "U", so the six characters begin with the "="
		' itself; the text is stored in Spannung without conversion.
		Spannung = Mid(VE, suchen + 1, 6)
		' Reached only when every CInt above succeeded.
		VE_auswerten62 = True
		
	End Function
End Class
