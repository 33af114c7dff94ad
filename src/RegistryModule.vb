Imports Microsoft.Win32

''' <summary>
''' Registry access for the licence registration. Each helper returns Nothing or False where the
''' key or value can't be had, instead of throwing.
''' </summary>
Module RegistryModule

    Public Enum RootKey
        HKEY_CURRENT_USER
        HKEY_LOCAL_MACHINE
    End Enum

    ''' <summary>
    ''' Any value other than HKEY_LOCAL_MACHINE, one cast from an out-of-range integer included,
    ''' falls through to the current-user hive.
    ''' </summary>
    Public Function GetKey(ByVal Root As RootKey) As RegistryKey
        If Root = RootKey.HKEY_LOCAL_MACHINE Then
            Return Registry.LocalMachine
        End If
        Return Registry.CurrentUser
    End Function

    'サブキーを読み取り用に開く。無ければNothing
    Public Function OpenSKey(ByVal Key As RegistryKey, ByVal SubKey As String) As RegistryKey
        Try
            ' OpenSubKey opens read-only and gives Nothing for a missing subkey; an access error
            ' or a Nothing Key also ends as Nothing, so callers test only for Nothing.
            Return Key.OpenSubKey(SubKey)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'サブキーを書込み用に開く。無ければ作る。できなければNothing
    Public Function CreateSKey(ByVal Key As RegistryKey, ByVal SubKey As String) As RegistryKey
        Try
            ' CreateSubKey opens the subkey writable, making it when absent; missing rights to the
            ' hive end as Nothing.
            Return Key.CreateSubKey(SubKey)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetRegistry(ByVal Key As RegistryKey, ByVal Name As String) As Object
        Try
            Return Key.GetValue(Name)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function SetRegistry(ByVal Key As RegistryKey, ByVal Name As String, ByVal Value As Object) As Boolean
        Try
            ' A key opened read-only by OpenSKey makes SetValue throw, which returns False; Flush
            ' commits the value before True.
            Key.SetValue(Name, Value)
            Key.Flush()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
