''' <summary>
''' Holds thirteen string settings as a plain data object, each property reading or writing its own
''' private field with no validation or conversion. The class only carries values between whatever
''' loads them and whatever uses them. It has no load or save logic, and the properties are
''' independent, so setting one never changes another.
''' </summary>
Public Class clsSettings
    ''' <summary>
    ''' Every field starts as Nothing until its property is set, so readers must handle Nothing as
    ''' well as empty strings.
    ''' </summary>
    Private prServer As String
    Private prUser As String
    Private prPass As String
    Private prDb As String
    Private prPrnname As String
    Private prPrnsize As String
    Private prPrnunit As String
    Private prPrnDlg As String
    Private prChkPreview As String
    Private prSenyo As String
    Private prShameiS As String
    Private prShameiZ As String
    Private prBikouZ As String

    ''' <summary>
    ''' Setters store the value exactly as given, including Nothing. Nothing here trims or validates
    ''' it, and no change notification is raised, so bound controls are not told of updates.
    ''' </summary>
    Public Property pServer() As String
        Get
            Return prServer
        End Get
        Set(value As String)
            prServer = value
        End Set
    End Property

    Public Property pUser() As String
        Get
            Return prUser
        End Get
        Set(value As String)
            prUser = value
        End Set
    End Property

    Public Property pPass() As String
        Get
            Return prPass
        End Get
        Set(value As String)
            prPass = value
        End Set
    End Property

    Public Property pDb() As String
        Get
            Return prDb
        End Get
        Set(value As String)
            prDb = value
        End Set
    End Property

    Public Property pPrnname() As String
        Get
            Return prPrnname
        End Get
        Set(value As String)
            prPrnname = value
        End Set
    End Property

    ''' <summary>
    ''' pPrnsize, pPrnunit, pPrnDlg and pChkPreview are held as text like the rest, so any
    ''' conversion to other types is left to the code that reads them.
    ''' </summary>
    Public Property pPrnsize() As String
        Get
            Return prPrnsize
        End Get
        Set(value As String)
            prPrnsize = value
        End Set
    End Property

    Public Property pPrnunit() As String
        Get
            Return prPrnunit
        End Get
        Set(value As String)
            prPrnunit = value
        End Set
    End Property

    Public Property pPrnDlg() As String
        Get
            Return prPrnDlg
        End Get
        Set(value As String)
            prPrnDlg = value
        End Set
    End Property

    Public Property pChkPreview() As String
        Get
            Return prChkPreview
        End Get
        Set(value As String)
            prChkPreview = value
        End Set
    End Property

    Public Property pSenyo() As String
        Get
            Return prSenyo
        End Get
        Set(value As String)
            prSenyo = value
        End Set
    End Property

    Public Property pShameiS() As String
        Get
            Return prShameiS
        End Get
        Set(value As String)
            prShameiS = value
        End Set
    End Property

    Public Property pShameiZ() As String
        Get
            Return prShameiZ
        End Get
        Set(value As String)
            prShameiZ = value
        End Set
    End Property

    Public Property pBikouZ() As String
        Get
            Return prBikouZ
        End Get
        Set(value As String)
            prBikouZ = value
        End Set
    End Property

End Class
