' Holds two program-wide text values that any code in the project can read and set.
Imports System.Management
Module Module9
    Public candidate_name As String
    Public belt_number As String
End Module
