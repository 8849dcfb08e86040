Imports Microsoft.Win32

Public Class GlobalRegistry
    ''' <summary>HKCU\software\&lt;super_category&gt;\&lt;ProductRegistryKey&gt;, created when missing.</summary>
    Public Shared Function OpenRegistry() As RegistryKey
        ' CreateSubKey opens the key when it already exists, so repeated calls succeed; callers
        ' should dispose the returned key.
        Return Registry.CurrentUser.CreateSubKey("software\" & GlobalVariables.super_category & "\" & GlobalVariables.ProductRegistryKey)
    End Function
End Class
