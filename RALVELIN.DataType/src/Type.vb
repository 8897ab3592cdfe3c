''' <summary>
''' Six structures each pair a column-style Name with a typed Value and two flags: isBonded, which
''' turns True whenever Value is assigned, and IsDbNull, which callers set on their own. Reset
''' clears both flags but keeps Name and Value, so the same instance can be reused and re-marked by
''' the next assignment. The structures differ only in the type of Value. stcReturn is a plain
''' record of an Id, a Code and a ReferId, with no flags or logic. Because all of these are
''' Structures, each assignment or by-value pass copies the flags along with the data.
''' </summary>
Public Class Type

    '//-Store Properties------------------------------------------------------------------------------------------------------------
    Public Structure stcBoolean
        Private _Name As String
        Private _Value As String
        ''' <summary>
        ''' Starts False in a new structure and becomes True only through the Value setter; Reset is
        ''' the only way back to False.
        ''' </summary>
        Private _IsBonded As Boolean
        Private _IsDbNull As Boolean

        Property Name() As String
            Get
                Return _Name
            End Get
            Set(ByVal value As String)
                _Name = value
            End Set
        End Property

        ''' <summary>
        ''' Setting Value on a copy of the structure marks only that copy, so the original's
        ''' isBonded stays as it was.
        ''' </summary>
        Property Value() As String
            Get
                Return _Value
            End Get
            Set(ByVal value As String)
                _Value = value
                ' Any assignment sets the flag, even Nothing or an empty string, so isBonded means
                ' "was assigned", not "holds data".
                _IsBonded = True
            End Set
        End Property

        ReadOnly Property isBonded As Boolean
            Get
                Return _IsBonded
            End Get
        End Property

        ''' <summary>
        ''' Independent of isBonded: setting it True does not mark Value, and assigning Value does
        ''' not clear it.
        ''' </summary>
        Property IsDbNull As Boolean
            Get
                Return _IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _IsDbNull = value
            End Set
        End Property

        ''' <summary>
        ''' Name and _Value are kept, so after Reset the Value getter still returns the last
        ''' assigned data while isBonded reads False.
        ''' </summary>
        Public Sub Reset()
            _IsBonded = False
            _IsDbNull = False
        End Sub
    End Structure
    ''' <summary>
    ''' Same pattern as stcBoolean with a Double value; a fresh instance reads 0.0 with isBonded
    ''' False, while assigning 0.0 reads the same value with isBonded True.
    ''' </summary>
    Public Structure stcDouble
        Private _Name As String
        Private _Value As Double
        Private _IsBonded As Boolean
        Private _IsDbNull As Boolean

        Property Name() As String
            Get
                Return _Name
            End Get
            Set(ByVal value As String)
                _Name = value
            End Set
        End Property

        Property Value() As Double
            Get
                Return _Value
            End Get
            Set(ByVal value As Double)
                _Value = value
                _IsBonded = True
            End Set
        End Property

        ReadOnly Property isBonded As Boolean
            Get
                Return _IsBonded
            End Get
        End Property

        Property IsDbNull As Boolean
            Get
                Return _IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _IsDbNull = value
            End Set
        End Property

        Public Sub Reset()
            _IsBonded = False
            _IsDbNull = False
        End Sub
    End Structure
    ''' <summary>
    ''' Copying this structure copies the array reference, not the bytes, so two copies share one
    ''' array; changing elements in place never touches isBonded, only assigning a new array does.
    ''' </summary>
    Public Structure stcImage
        Private _Name As String
        Private _Value As Byte()
        Private _IsBonded As Boolean
        Private _IsDbNull As Boolean

        Property Name() As String
            Get
                Return _Name
            End Get
            Set(ByVal value As String)
                _Name = value
            End Set
        End Property

        Property Value() As Byte()
            Get
                Return _Value
            End Get
            Set(ByVal value As Byte())
                _Value = value
                ' Marked even when the array is Nothing or has zero length.
                _IsBonded = True
            End Set
        End Property

        ReadOnly Property isBonded As Boolean
            Get
                Return _IsBonded
            End Get
        End Property

        Property IsDbNull As Boolean
            Get
                Return _IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _IsDbNull = value
            End Set
        End Property

        Public Sub Reset()
            _IsBonded = False
            _IsDbNull = False
        End Sub
    End Structure
    ''' <summary>
    ''' Integer version of the same pattern; only isBonded distinguishes an assigned 0 from the
    ''' default 0.
    ''' </summary>
    Public Structure stcInteger
        Private _Name As String
        Private _Value As Integer
        Private _IsBonded As Boolean
        Private _IsDbNull As Boolean

        Property Name() As String
            Get
                Return _Name
            End Get
            Set(ByVal value As String)
                _Name = value
            End Set
        End Property

        Property Value As Integer
            Get
                Return _Value
            End Get
            Set(ByVal value As Integer)
                _Value = value
                ' Set after the store, so the flag is only ever True alongside the value just
                ' written.
                _IsBonded = True
            End Set
        End Property

        ReadOnly Property isBonded As Boolean
            Get
                Return _IsBonded
            End Get
        End Property

        Property IsDbNull As Boolean
            Get
                Return _IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _IsDbNull = value
            End Set
        End Property

        Public Sub Reset()
            _IsBonded = False
            _IsDbNull = False
        End Sub
    End Structure
    ''' <summary>
    ''' Long version of the same Name, Value and flag pattern.
    ''' </summary>
    Public Structure stcLong
        Private _Name As String
        Private _Value As Long
        Private _IsBonded As Boolean
        Private _IsDbNull As Boolean

        Property Name() As String
            Get
                Return _Name
            End Get
            Set(ByVal value As String)
                _Name = value
            End Set
        End Property

        Property Value() As Long
            Get
                Return _Value
            End Get
            Set(ByVal value As Long)
                _Value = value
                ' As in the other structures, assigning the default 0 still marks the field.
                _IsBonded = True
            End Set
        End Property

        ReadOnly Property isBonded As Boolean
            Get
                Return _IsBonded
            End Get
        End Property

        Property IsDbNull As Boolean
            Get
                Return _IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _IsDbNull = value
            End Set
        End Property

        Public Sub Reset()
            _IsBonded = False
            _IsDbNull = False
        End Sub
    End Structure
    ''' <summary>
    ''' String version; isBonded tells an assigned Nothing apart from a never-assigned field, which
    ''' also reads Nothing.
    ''' </summary>
    Public Structure stcString
        Private _Name As String
        Private _Value As String
        Private _IsBonded As Boolean
        Private _IsDbNull As Boolean

        Property Name() As String
            Get
                Return _Name
            End Get
            Set(ByVal value As String)
                _Name = value
            End Set
        End Property

        Property Value() As String
            Get
                Return _Value
            End Get
            Set(ByVal value As String)
                _Value = value
                _IsBonded = True
            End Set
        End Property

        ReadOnly Property isBonded As Boolean
            Get
                Return _IsBonded
            End Get
        End Property

        Property IsDbNull As Boolean
            Get
                Return _IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _IsDbNull = value
            End Set
        End Property

        ''' <summary>
        ''' Leaves Name in place, so a reset instance keeps its identity and only loses its
        ''' assignment and DbNull marks.
        ''' </summary>
        Public Sub Reset()
            _IsBonded = False
            _IsDbNull = False
        End Sub
    End Structure
    ''' <summary>
    ''' Public fields with no flags: Id and ReferId read 0 and Code reads Nothing until set, with
    ''' nothing to tell "unset" from a real 0.
    ''' </summary>
    Public Structure stcReturn
        Dim Id As Long
        Dim Code As String
        Dim ReferId As Long
    End Structure
End Class
