' Declares public module-level variables that any code in the program can use without
' qualification, holding order, reminder, birthday, sound and trial state; only Add, FormReload
' and Expired are given explicit starting values.
Option Strict Off
Module Module1

    Public Order As String
    Public OrderID As Long
    Public BirthID As Integer
    Public BudID As Integer
    Public BudSoundName As String
    Public BudText As String
    Public BudTime As String
    Public OrderDateTime As String
    Public RemindDateTime As String
    Public Sound As Integer
    Public PlaySounds As Boolean
    Public Add As Boolean = True
    Public BirthName As String
    Public BirthDate As String
    Public FormReload As Boolean = False
    Public Expired As Boolean = True
    Public TrialTimes As Integer
    Public SuccessReg As Boolean
    Public Trial As Integer
    Public ExpireDate As Date

End Module
