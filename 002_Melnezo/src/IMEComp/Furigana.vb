Namespace IMEComp
''' <summary>
''' テキストボックスのＩＭＥ変換を監視し、確定した時に
''' 読みと結果を Converted イベントで通知する
''' </summary>
Public Class Furigana
	Inherits System.Windows.Forms.NativeWindow

	''' <summary>
	''' The Win32 message sent while the IME composes text; in its lParam, GCS_RESULTSTR marks a
	''' committed result and GCS_RESULTREADSTR asks for the reading of that result.
	''' </summary>
	Private Const WM_IME_COMPOSITION As Integer = &H10F
	Private Const GCS_RESULTREADSTR As Integer = &H200
	Private Const GCS_RESULTSTR As Integer = &H800

	Private Declare Function ImmGetContext Lib "imm32.dll" (ByVal hWnd As IntPtr) As IntPtr
	Private Declare Function ImmReleaseContext Lib "imm32.dll" (ByVal hWnd As IntPtr, ByVal hIMC As IntPtr) As Boolean
	Private Declare Unicode Function ImmGetCompositionString Lib "imm32.dll" Alias "ImmGetCompositionStringW" (ByVal hIMC As IntPtr, ByVal dwIndex As Integer, ByVal lpBuf As System.Text.StringBuilder, ByVal dwBufLen As Integer) As Integer

	''' <summary>
	''' フリガナ変換が確定した時に発生する
	''' </summary>
	Public Event Converted(ByVal sender As Object, ByVal e As ConvertedEventArgs)

	''' <summary>
	''' Subclassing follows the text box's handle: attach now if it exists, reattach whenever the
	''' box recreates its handle, and release on destroy so no stale handle is kept.
	''' </summary>
	Public Sub New(ByVal target As System.Windows.Forms.TextBox)
		If target.IsHandleCreated Then AssignHandle(target.Handle)
		AddHandler target.HandleCreated, Sub(s, e) AssignHandle(target.Handle)
		AddHandler target.HandleDestroyed, Sub(s, e) ReleaseHandle()
	End Sub

	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' Only committed results raise Converted; in-progress composition updates pass straight
		' through. ToInt64 keeps the flag test valid for both 32- and 64-bit lParam.
		If m.Msg = WM_IME_COMPOSITION AndAlso (m.LParam.ToInt64 And GCS_RESULTSTR) <> 0 Then
			Dim hIMC As IntPtr = ImmGetContext(Handle)
			Try
				' Both strings are read before the base WndProc runs, so the event fires before
				' the text box inserts the result.
				RaiseEvent Converted(Me, New ConvertedEventArgs(GetString(hIMC, GCS_RESULTREADSTR), GetString(hIMC, GCS_RESULTSTR)))
			Finally
				' Released in Finally, so a throwing Converted handler still frees the context.
				ImmReleaseContext(Handle, hIMC)
			End Try
		End If
		MyBase.WndProc(m)
	End Sub

	Private Function GetString(ByVal hIMC As IntPtr, ByVal index As Integer) As String
		' The length is returned in bytes, two for each UTF-16 character.
		Dim size As Integer = ImmGetCompositionString(hIMC, index, Nothing, 0)
		' Zero means no string and negative means an error; both give an empty string.
		If size <= 0 Then Return ""
		' The size is in bytes, so 10 bytes give 5 characters and a capacity of 6, leaving room
		' for the terminator.
		Dim sb As New System.Text.StringBuilder(size \ 2 + 1)
		ImmGetCompositionString(hIMC, index, sb, size)
		Return sb.ToString()
	End Function
End Class
End Namespace
