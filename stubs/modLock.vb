' Stand-in for the sevLock licence library, which can't be had here. It accepts no key:
' sevLock_CheckKey refuses every key and sevLock_IsRegistered is always 0, so the program stays
' a demo. The user data, the time of the last start and the expired mark are kept in a file of
' the product under the user's application data folder.
Imports System.IO

Public Module modLock

    Public Enum eErrorCode
        ErrorCode_WrongDate = 1
    End Enum

    Public Enum eUserData
        UserName
        UserAddress
        UserAdress2
        UserPostalcode
        UserCity
        UserOtherInfo
        UserData9
    End Enum

    Private datei As String
    Private daten As New Dictionary(Of String, String)
    Private letzterFehler As eErrorCode

    Public Sub sevLock_Init(product As String, user As String, key As String)
        datei = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), product & ".lic")
    End Sub

    ''' <summary>
    ''' Reads the saved data and stores this start's time. A clock earlier than the last start
    ''' gives False and ErrorCode_WrongDate.
    ''' </summary>
    Public Function sevLock_StartUp(appName As String) As Boolean
        sevLock_ReadUserData()
        If daten.ContainsKey("LastStart") AndAlso Now < Date.Parse(daten("LastStart"), Globalization.CultureInfo.InvariantCulture) Then
            letzterFehler = eErrorCode.ErrorCode_WrongDate
            Return False
        End If
        daten("LastStart") = Now.ToString("o")
        sevLock_SaveUserData()
        Return True
    End Function

    Public Function sevLock_LastErrorCode() As eErrorCode
        Return letzterFehler
    End Function

    Public Function sevLock_IsRegistered() As Integer
        Return 0
    End Function

    Public Function sevLock_CheckKey(key As String) As Integer
        Return 0
    End Function

    Public Sub sevLock_SetExpired(value As Integer)
        daten("Expired") = value.ToString
        sevLock_SaveUserData()
    End Sub

    Public Function sevLock_GetUserData(field As eUserData) As String
        Dim wert As String = Nothing
        daten.TryGetValue(field.ToString, wert)
        Return wert
    End Function

    Public Sub sevLock_SetUserData(field As eUserData, value As String)
        daten(field.ToString) = value
    End Sub

    Public Sub sevLock_SaveUserData()
        Dim zeilen As New List(Of String)
        For Each eintrag In daten
            zeilen.Add(eintrag.Key & "=" & eintrag.Value)
        Next
        Directory.CreateDirectory(Path.GetDirectoryName(datei))
        File.WriteAllLines(datei, zeilen)
    End Sub

    Public Sub sevLock_ReadUserData()
        daten.Clear()
        If Not File.Exists(datei) Then Return
        For Each zeile In File.ReadAllLines(datei)
            Dim teile = zeile.Split(New Char() {"="c}, 2)
            If teile.Length = 2 Then daten(teile(0)) = teile(1)
        Next
    End Sub
End Module
