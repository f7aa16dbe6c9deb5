''' <summary>
''' Stores one program entry as a bag of values: a numeric id, class names, file location, several
''' name variants, data, tag and a saved path. Every property is a plain get/set over its own
''' private field, with no checks, conversions or links between them, so callers can fill and read
''' fields in any order. String fields start as Nothing and the boolean flag starts False.
''' </summary>
Public Class MyProgram
    ''' <summary>
    ''' VB identifiers ignore case, so the id property's Mid is this field; it stays 0 until id is
    ''' set.
    ''' </summary>
    Private mid As Integer
    Private Mclassname As String
    Private Mclassname_classic As String
    ''' <summary>
    ''' The only field with an explicit initial value; bMoreThanOneClass reads and writes it.
    ''' </summary>
    Private MoreThanOneClass As Boolean = False
    Private Mfilepath As String
    Private Mfilename As String
    Private Mailas As String
    Private Mname As String
    Private MnameE As String
    Private MnameT As String
    Private MnameS As String
    Private MnameJ As String
    Private Mdata As String
    Private Mtag As String
    Private Msavedpath As String

    ''' <summary>
    ''' Kept apart from filepath and filename; nothing here joins them into one path.
    ''' </summary>
    Public Property savedpath() As String
        Get
            Return Msavedpath
        End Get
        Set(ByVal value As String)
            Msavedpath = value
        End Set
    End Property

    Public Property id() As Integer
        Get
            Return Mid
        End Get
        Set(ByVal value As Integer)
            Mid = value
        End Set
    End Property

    Public Property classname() As String
        Get
            Return Mclassname
        End Get
        Set(ByVal value As String)
            Mclassname = value
        End Set
    End Property


    ''' <summary>
    ''' Independent of classname; setting one leaves the other unchanged.
    ''' </summary>
    Public Property classname_classic() As String
        Get
            Return Mclassname_classic
        End Get
        Set(ByVal value As String)
            Mclassname_classic = value
        End Set
    End Property

    Public Property bMoreThanOneClass() As Boolean
        Get
            Return MoreThanOneClass
        End Get
        Set(ByVal value As Boolean)
            MoreThanOneClass = value
        End Set
    End Property

    Public Property filepath() As String
        Get
            Return Mfilepath
        End Get
        Set(ByVal value As String)
            Mfilepath = value
        End Set
    End Property

    Public Property filename() As String
        Get
            Return Mfilename
        End Get
        Set(ByVal value As String)
            Mfilename = value
        End Set
    End Property

    ''' <summary>
    ''' Like every setter here, this accepts Nothing or an empty string without complaint.
    ''' </summary>
    Public Property ailas() As String
        Get
            Return Mailas
        End Get
        Set(ByVal value As String)
            Mailas = value
        End Set
    End Property

    ''' <summary>
    ''' name and the nameE, nameT, nameS and nameJ variants are separate fields; none is filled from
    ''' another.
    ''' </summary>
    Public Property name() As String
        Get
            Return Mname
        End Get
        Set(ByVal value As String)
            Mname = value
        End Set
    End Property

    Public Property nameE() As String
        Get
            Return MnameE
        End Get
        Set(ByVal value As String)
            MnameE = value
        End Set
    End Property

    Public Property nameT() As String
        Get
            Return MnameT
        End Get
        Set(ByVal value As String)
            MnameT = value
        End Set
    End Property

    Public Property nameS() As String
        Get
            Return MnameS
        End Get
        Set(ByVal value As String)
            MnameS = value
        End Set
    End Property

    Public Property nameJ() As String
        Get
            Return MnameJ
        End Get
        Set(ByVal value As String)
            MnameJ = value
        End Set
    End Property

    Public Property data() As String
        Get
            Return Mdata
        End Get
        Set(ByVal value As String)
            Mdata = value
        End Set
    End Property

    ''' <summary>
    ''' MyProgram inherits no control, so this is an ordinary String field, not a control Tag.
    ''' </summary>
    Public Property tag() As String
        Get
            Return Mtag
        End Get
        Set(ByVal value As String)
            Mtag = value
        End Set
    End Property
End Class
