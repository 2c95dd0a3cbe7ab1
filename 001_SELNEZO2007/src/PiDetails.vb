' Defines three plain value-type records of string fields, one paired with a Boolean flag.
Option Strict Off
Option Explicit On
Friend Structure TextTriple
	Dim First As String
	Dim Second As String
	Dim Third As String
End Structure

Public Structure FlaggedText
	Public IsSet As Boolean
	Public Text As String
End Structure

Public Structure TextPair
	Dim Key As String
	Dim Value As String
End Structure
