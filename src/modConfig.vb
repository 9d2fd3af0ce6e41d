' Reads the mail root directory from the local machine registry, falling back to a second key's
' value when the first is missing or empty.
Imports System.IO

Module modConfig

    Public Function GetMailRoot(ByRef shost As String) As String
        Dim sValue As String

        sValue = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\mail enable\mail enable", "Mail Root", "")

        ' Len returns zero both for the empty default and for Nothing from an absent key, so
        ' either case triggers the fallback lookup.
        If (Len(sValue) = 0) Then
            Return My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\mail enable\mail enable\connectors\sf", "Mail Root Directory", "")
        Else
            Return sValue
        End If

    End Function


End Module
