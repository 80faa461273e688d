''' <summary>
''' Emulates a key press for SaveScreenShotImage: SendInput(Keys.PrintScreen) presses and releases the
''' PrintScreen key (VK_SNAPSHOT), which copies the screen to the clipboard.
''' </summary>
Public Class SendKeys

    Const KEYEVENTF_KEYUP As Integer = &H2

    Private Declare Sub keybd_event Lib "user32" ( _
            ByVal bVk As Byte, _
            ByVal bScan As Byte, _
            ByVal dwFlags As Integer, _
            ByVal dwExtraInfo As IntPtr)

    Public Shared Sub SendInput(ByVal intKeyCode As Integer)
        keybd_event(CByte(intKeyCode), 0, 0, IntPtr.Zero)
        keybd_event(CByte(intKeyCode), 0, KEYEVENTF_KEYUP, IntPtr.Zero)
    End Sub

End Class
