' Holds one work-experience entry for an employee: the former company, the start and end of the
' period, the last position and the last salary. These are plain get/set properties over private
' fields, and nothing checks the values, so each is kept exactly as assigned.
Namespace Datasource
    ''' <summary>
    ''' Menunjukan karakteristik dari clsMstEmployeeWorkExp
    ''' </summary>
    Public Class clsMstEmployeeWorkExp

#Region " Members "

        Private mEmployee_id As String
        ''' <summary>
        ''' Identifies this entry. Nothing here ties it to mEmployee_id or checks that it is unique.
        ''' </summary>
        Private mEmployeeworkexp_id As String
        Private mEmployeeworkexp_company As String
        ''' <summary>
        ''' DateTime is a value type, so an unset start or end period reads as DateTime.MinValue
        ''' rather than Nothing. Nothing checks that the start comes before the end.
        ''' </summary>
        Private mEmployeeworkexp_startperiod As DateTime
        Private mEmployeeworkexp_endperiod As DateTime
        Private mEmployeeworkexp_lastposition As String
        ''' <summary>
        ''' Decimal keeps the salary exactly as a base-ten value, without the rounding a
        ''' floating-point type would add. It reads as 0 when never set.
        ''' </summary>
        Private mEmployeeworkexp_lastsalary As Decimal

#End Region

#Region " Properties "

        Public Property employee_id() As String
            Get
                Return Me.mEmployee_id
            End Get
            Set(ByVal value As String)
                Me.mEmployee_id = value
            End Set
        End Property

        Public Property employeeworkexp_id() As String
            Get
                Return Me.mEmployeeworkexp_id
            End Get
            Set(ByVal value As String)
                Me.mEmployeeworkexp_id = value
            End Set
        End Property

        Public Property employeeworkexp_company() As String
            Get
                Return Me.mEmployeeworkexp_company
            End Get
            Set(ByVal value As String)
                Me.mEmployeeworkexp_company = value
            End Set
        End Property

        ''' <summary>
        ''' Setting the start period does not adjust or validate the end period, and the reverse
        ''' holds too.
        ''' </summary>
        Public Property employeeworkexp_startperiod() As DateTime
            Get
                Return Me.mEmployeeworkexp_startperiod
            End Get
            Set(ByVal value As DateTime)
                Me.mEmployeeworkexp_startperiod = value
            End Set
        End Property

        Public Property employeeworkexp_endperiod() As DateTime
            Get
                Return Me.mEmployeeworkexp_endperiod
            End Get
            Set(ByVal value As DateTime)
                Me.mEmployeeworkexp_endperiod = value
            End Set
        End Property

        Public Property employeeworkexp_lastposition() As String
            Get
                Return Me.mEmployeeworkexp_lastposition
            End Get
            Set(ByVal value As String)
                Me.mEmployeeworkexp_lastposition = value
            End Set
        End Property

        Public Property employeeworkexp_lastsalary() As Decimal
            Get
                Return Me.mEmployeeworkexp_lastsalary
            End Get
            Set(ByVal value As Decimal)
                Me.mEmployeeworkexp_lastsalary = value
            End Set
        End Property

#End Region

    End Class

End Namespace
