' Adds derived values to the partial 講座単元 class. 講座単元ID joins the two ids with "." and the two
' shared parsers split that key back apart. The enrolment count, attendance count, attendance rate
' and remaining capacity all filter the shared 出席管理Model.講座単元利用者cAll by this row's 講座ID and 単元ID.
Namespace psService
Partial Public Class 講座単元

    Public ReadOnly Property 講座単元ID() As String
        Get
            Return Me.講座ID & "." & Me.単元ID
        End Get
    End Property

    Public Shared ReadOnly Property Get講座IDFrom講座単元ID(講座単元ID As String) As Integer
        Get
            ' The first dot-part is converted implicitly to Integer, so a non-numeric part throws.
            Return 講座単元ID.Split(".")(0)
        End Get
    End Property

    Public Shared ReadOnly Property Get単元IDFrom講座単元ID(講座単元ID As String) As Integer
        Get
            Return 講座単元ID.Split(".")(1)
        End Get
    End Property

    Public ReadOnly Property 申込数 As Integer
        Get
            Return 出席管理Model.講座単元利用者cAll.Where(Function(x) x.講座ID = Me.講座ID AndAlso x.単元ID = Me.単元ID).Count
        End Get
    End Property

    Public ReadOnly Property 出席数 As Integer
        Get
            ' A null 出席 counts as not attended.
            Return 出席管理Model.講座単元利用者cAll.Where(Function(x) x.講座ID = Me.講座ID AndAlso x.単元ID = Me.単元ID AndAlso (If(x.出席, False))).Count
        End Get
    End Property

    Public ReadOnly Property 出席率 As Double?
        Get
            If Me.申込数 <> 0 Then
                ' Example: 3 attended of 7 applied gives 42.857…, rounded to 42.9.
                Return Math.Round(Me.出席数 / Me.申込数 * 100, 1)
            Else
                ' Nothing when there are no applications, which avoids dividing by zero.
                Return Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property 残り定員数 As Integer?
        Get
            If Me.定員を設定する Then
                ' Goes negative when applications exceed 定員.
                Return (Me.定員 - Me.申込数)
            Else
                Return Nothing
            End If
        End Get
    End Property

End Class
End Namespace
