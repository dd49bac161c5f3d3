''' <summary>
''' Holds program-wide settings and state as public module variables, with defaults such as English
''' language, km/h units and option "S".
''' </summary>
Module GlobalVariables

	Public Version As Double = 0
	Public VE As String
	Public Sprache As String = "EN"
	Public Einheiten As String = "km/h"
	Public Spannung As String
	Public Optionen As String = "S"
	Public SG_Typ As Integer = 0
	Public COMPort As String = ""
	Public Devicename As String = ""
	Public Wochentag As Integer
	Public AnzdDatensätze As Integer
	Public Spalten As Integer = 0
	Public Zeilen As Integer = 0
	Public mydir As String = ""

End Module
