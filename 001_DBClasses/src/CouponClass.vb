' Holds a discount coupon's value, whether it is a percentage, its minimum order, code, expiry and
' notes, and can generate a new code. GetCode builds candidates from GenerateSecurityKey plus date
' parts and a shared counter, and retries until the code is not in the shared PreviousCodes list.
Imports ModMain

<Serializable()> _
Public Class CouponClass
    Inherits StandardClassProceduresClass
    Public Property Value() As Decimal
        Get
            Return _Value
        End Get
        Set(ByVal value As Decimal)
            _Value = value
        End Set
    End Property
    Public Property IsPercentage() As Boolean
        Get
            Return _IsPercentage
        End Get
        Set(ByVal value As Boolean)
            _IsPercentage = value
        End Set
    End Property
    Public Property MinimumOrder() As Decimal
        Get
            Return _MinimumOrder
        End Get
        Set(ByVal value As Decimal)
            _MinimumOrder = value
        End Set
    End Property
    Public Property Code() As String
        Get
            Return _Code
        End Get
        Set(ByVal value As String)
            _Code = value
        End Set
    End Property
    Public Property ExpirationDate() As Date
        Get
            Return _ExpirationDate
        End Get
        Set(ByVal value As Date)
            _ExpirationDate = value
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return _Notes
        End Get
        Set(ByVal value As String)
            _Notes = value
        End Set
    End Property
    Private _Value As Decimal = 0
    Private _IsPercentage As Boolean = False
    Private _MinimumOrder As Decimal = 0
    Private _Code As String = ""
    ''' <summary>
    ''' Defaults to the moment the coupon is constructed.
    ''' </summary>
    Private _ExpirationDate As Date = Now
    Private _Notes As String = ""
    Public Sub New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
    ''' <summary>
    ''' Both are shared by all instances and held only in memory, so the duplicate check covers
    ''' coupons coded during this process.
    ''' </summary>
    Private Shared CodeCount As Integer = 0
    Private Shared PreviousCodes As New List(Of String)
    Public Sub GetCode()
        Dim TempCode As String = ""
        Do
            CodeCount += 1
            ' The counter runs from 1 to 99 and wraps back to 1 after 99.
            If CodeCount > 99 Then
                CodeCount = 1
            End If
            ' Takes four characters from GenerateSecurityKey over the given character set, then
            ' appends a two-digit month, a two-digit counter and a two-digit day. With the counter
            ' at 7, the part after the key is the month, then "07", then the day.
            TempCode = GenerateSecurityKey(4, "123456789ABCDEFHKMNPRSTWXYZ")
            TempCode &= Format(Now, "MM")
            TempCode &= Format(CodeCount, "00")
            TempCode &= Format(Now, "dd")
        Loop While PreviousCodes.Contains(TempCode)
        PreviousCodes.Add(TempCode)
        _Code = TempCode
    End Sub
End Class
