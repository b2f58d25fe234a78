''' <summary>
''' Holds six strings as a plain data object. Each property reads or writes its own private field
''' directly, with no checks, trimming or conversion, and setting one property never changes
''' another.
''' </summary>
Public Class clsBankData
    ''' <summary>
    ''' Every field starts as Nothing, not as an empty string, and stays Nothing until its property
    ''' is set.
    ''' </summary>
    Private _bankCD As String
    Private _bankName As String
    Private _bankKana As String
    Private _shitenCD As String
    Private _shitenName As String
    Private _shitenKana As String

    Public Property BankCD() As String
        Get
            Return _bankCD
        End Get
        Set(value As String)
            _bankCD = value
        End Set
    End Property

    Public Property BankName() As String
        Get
            Return _bankName
        End Get
        Set(value As String)
            _bankName = value
        End Set
    End Property

    Public Property BankKana() As String
        Get
            Return _bankKana
        End Get
        Set(value As String)
            _bankKana = value
        End Set
    End Property

    Public Property ShitenCD() As String
        Get
            Return _shitenCD
        End Get
        Set(value As String)
            _shitenCD = value
        End Set
    End Property

    ''' <summary>
    ''' This property is spelled ShitemName but reads and writes _shitenName, so callers and any
    ''' binding by name must use the ShitemName spelling.
    ''' </summary>
    Public Property ShitemName() As String
        Get
            Return _shitenName
        End Get
        Set(value As String)
            _shitenName = value
        End Set
    End Property

    Public Property ShitenKana() As String
        Get
            Return _shitenKana
        End Get
        Set(value As String)
            _shitenKana = value
        End Set
    End Property

End Class
