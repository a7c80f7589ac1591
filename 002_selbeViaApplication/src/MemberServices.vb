''' <summary>
''' Holds data types for member accounts, published fusker entries and login sessions, and declares
''' operations to log a member in and out and to publish, rate and moderate a fusker. MemberInfo
''' pairs a name with a password. FuskerInfo carries an integer ID, a name, a URL, a rating kept as
''' text and a Boolean moderation flag. SessionInfo records a string ID, a start time and a
''' duration. LoginMember returns a SessionInfo, and LogOutMember takes a MemberInfo together with a
''' SessionInfo.
''' </summary>
Public Class MemberServices
    Public Class MemberInfo
        Private pMembername As String
        Private pMemberPassword As String

        Public Property Membername As String
            Get
                Return pMembername
            End Get
            Set(ByVal value As String)
                pMembername = value
            End Set
        End Property

        Public Property MemberPassword As String
            Get
                Return pMemberPassword
            End Get
            Set(ByVal value As String)
                pMemberPassword = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' A new variable of this type starts as NotModerated, whose value is 0.
    ''' </summary>
    Public Enum EModerationStatus
        NotModerated
        NotAccepted
        Accepted
    End Enum

    Public Class FuskerInfo
        Private pHasBeenModerated As Boolean

        Public Property HasBeenModerated As Boolean
            Get
                Return pHasBeenModerated
            End Get
            Set(ByVal value As Boolean)
                pHasBeenModerated = value
            End Set
        End Property

        Private pFuskerUniqueID As Integer
        Public Property FuskerUniqueID As Integer
            Get
                Return pFuskerUniqueID
            End Get
            Set(ByVal value As Integer)
                pFuskerUniqueID = value
            End Set
        End Property

        Private pFuskerName As String
        Public Property FuskerName As String
            Get
                Return pFuskerName
            End Get
            Set(ByVal value As String)
                pFuskerName = value
            End Set
        End Property
        Private pFuskerURL As String
        Public Property FuskerURL As String
            Get
                Return pFuskerURL
            End Get
            Set(ByVal value As String)
                pFuskerURL = value
            End Set
        End Property
        Private pFuskerRating As String
        Public Property FuskerRating As String
            Get
                Return pFuskerRating
            End Get
            Set(ByVal value As String)
                pFuskerRating = value
            End Set
        End Property

    End Class

    Public Class SessionInfo
        Private pSessionUniqueID As String

        Public Property SessionUniqueID As String
            Get
                Return pSessionUniqueID
            End Get
            Set(ByVal value As String)
                pSessionUniqueID = value
            End Set
        End Property

        Private pSessionTime As TimeSpan

        Public Property SessionTime As TimeSpan
            Get
                Return pSessionTime
            End Get
            Set(ByVal value As TimeSpan)
                pSessionTime = value
            End Set
        End Property

        Private pSessionStart As DateTime

        Public Property SessionStart As DateTime
            Get
                Return pSessionStart
            End Get
            Set(ByVal value As DateTime)
                pSessionStart = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Values run from 1 to 10, with higher meaning better. No member has the value 0, so a default
    ''' EFuskerRating matches no named rating.
    ''' </summary>
    Public Enum EFuskerRating
        worstshitever = 1
        sucksallmighty = 2
        thissucks = 3
        plainbad = 4
        mmkay = 5
        notsobad = 6
        couldbebetter = 7
        justgreat = 8
        groovystuff = 9
        friggingreat = 10
    End Enum

    Public Function LoginMember(ByVal member As MemberInfo) As SessionInfo
        Throw New System.NotImplementedException()
    End Function

    Public Function LogOutMember(ByVal member As MemberInfo, ByVal session As SessionInfo) As String
        Throw New System.NotImplementedException()
    End Function

    Public Function ProclaimFusker(ByVal fusker As FuskerInfo) As FuskerInfo
        Throw New System.NotImplementedException()
    End Function

    Public Function RateFusker(ByVal fusker As FuskerInfo, ByVal rating As EFuskerRating) As FuskerInfo
        Throw New System.NotImplementedException()
    End Function

    Public Function ModerateFusker(ByVal fusker As FuskerInfo) As FuskerInfo
        Throw New System.NotImplementedException()
    End Function

End Class
