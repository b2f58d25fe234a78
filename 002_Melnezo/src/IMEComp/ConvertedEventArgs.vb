' Carries a furigana string and a result string from a conversion to event handlers; both are
' fixed by the constructor and exposed only as read-only properties.
Namespace IMEComp
''' <summary>
''' フリガナ変換が行われた時に発生するイベントの
''' パラメータ
''' </summary>
Public Class ConvertedEventArgs
	Inherits EventArgs

	Private m_Furigana As String
	Private m_Result As String

	Public Sub New(ByVal f As String, ByVal r As String)
		m_Furigana = f
		m_Result = r
	End Sub

	''' <summary>
	''' フリガナ文字列
	''' </summary>
	Public ReadOnly Property FuriganaString() As String
		Get
			Return m_Furigana
		End Get
	End Property

	''' <summary>
	''' 結果文字列
	''' </summary>
	Public ReadOnly Property ResultString() As String
		Get
			Return m_Result
		End Get
	End Property
End Class
End Namespace
