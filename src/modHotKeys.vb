' Registers and unregisters system-wide hotkeys through user32, keeping each hotkey's modifiers,
' key and atom-based ID in an stKeys value, with HotKeys holding one per capture action.
' Registering first frees any ID the value already holds and then takes a fresh atom as the ID, so
' register and unregister must get the same hwnd and the same stKeys variable by reference.
Imports System.Runtime.InteropServices
Module modHotKeys

    Public Structure stKeys
        Dim htModifiers As Integer
        Dim hotKeyID As Integer
        Dim hotKeyChar As Keys
    End Structure

    Public Structure stHotKeys
        Dim FullScreen As stKeys
        Dim ActiveWindow As stKeys
        Dim Area As stKeys
        Dim Recta As stKeys
        Dim LastRegion As stKeys
    End Structure
    Public HotKeys As stHotKeys

    ''' <summary>
    ''' These are combined with Or into htModifiers; for example, MOD_CONTROL Or MOD_SHIFT gives 6.
    ''' </summary>
    Public Const MOD_ALT = &H1                    ' ALT key
    Public Const MOD_CONTROL = &H2                ' CTRL key
    Public Const MOD_SHIFT = &H4                  ' SHIFT key
    Public Const MOD_WIN = &H8                    ' WINDOWS key


    Private Declare Function RegisterHotKey Lib "user32" (ByVal hwnd As IntPtr, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As Integer
    Private Declare Function UnregisterHotKey Lib "user32" (ByVal hwnd As IntPtr, ByVal id As Integer) As Integer

    Friend Declare Function GlobalAddAtom Lib "kernel32" Alias "GlobalAddAtomA" (ByVal lpString As String) As Short
    Friend Declare Function GlobalDeleteAtom Lib "kernel32" (ByVal nAtom As Short) As Short

    Friend Sub RegisterGlobalHotKey(ByRef st As stKeys, ByVal hwnd As IntPtr)
        Try
            If st.hotKeyChar = Keys.None AndAlso st.hotKeyID = 0 Then Exit Sub
            If st.hotKeyID Then UnregisterGlobalHotKey(st, hwnd)

            Select Case st.hotKeyChar
                Case Is = Keys.None
                    Exit Sub
                ' Letters need at least one modifier, while F1–F12 may be registered bare.
                Case Keys.A To Keys.Z
                    If st.htModifiers = 0 Then
                        UnregisterGlobalHotKey(st, hwnd)
                        Exit Sub
                    End If
                Case Keys.F1 To Keys.F12
                Case Else
                    UnregisterGlobalHotKey(st, hwnd)
            End Select

            'Request unique ID
            st.hotKeyID = GlobalAddAtom(System.Guid.NewGuid().ToString())

            If st.hotKeyID = 0 Then
                Throw New Exception("Unable to generate unique hotkey ID. Error code: " & Marshal.GetLastWin32Error().ToString())
            End If

            'Register the hotkey
            If RegisterHotKey(hwnd, st.hotKeyID, st.htModifiers, st.hotKeyChar) = 0 Then
                Throw New Exception("Unable to register hotkey. Error code: " & Marshal.GetLastWin32Error().ToString())
            End If
        Catch ex As Exception
            ' On any failure the user is told, and whatever ID was taken is released.
            MsgBox("Impossibile registrare il tasto di scelta rapida" & st.hotKeyChar.ToString)
            UnregisterGlobalHotKey(st, hwnd)
        End Try
    End Sub

    Friend Sub UnregisterGlobalHotKey(ByRef st As stKeys, ByVal hwnd As IntPtr)
        ' Zero marks no registration, and resetting it afterwards makes repeat calls do nothing.
        If st.hotKeyID = 0 Then Exit Sub
        UnregisterHotKey(hwnd, st.hotKeyID)
        GlobalDeleteAtom(st.hotKeyID)
        st.hotKeyID = 0

    End Sub


End Module
