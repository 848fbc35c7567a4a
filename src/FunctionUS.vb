''' <summary>
''' Licence helpers for frmMain.Docthongtin. GetCPUID gives this machine's identifier, read from the
''' operating system. Encodes stands for the maker's key derivation, which is not in these sources: it
''' makes no key (it returns Nothing), so no stored key ever equals its result (an empty stored key is
''' sent to re-registration before this compare) and the licence check never passes on a stored key.
''' </summary>
Public Module FunctionUS
    Public Function GetCPUID() As String
        For Each f As String In New String() {"/etc/machine-id", "/var/lib/dbus/machine-id"}
            If IO.File.Exists(f) Then Return IO.File.ReadAllText(f).Trim()
        Next
        Return ""
    End Function

    Public Function Encodes(ByVal s As String) As String
        Return Nothing
    End Function
End Module
