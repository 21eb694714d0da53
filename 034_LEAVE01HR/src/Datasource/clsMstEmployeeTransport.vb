' Holds one salary component amount for one employee in one month and year, as plain get/set
' properties over private fields. Nothing here validates the values or links them to each other,
' and no property has side effects.
Namespace Datasource
    ''' <summary>
    ''' Menunjukan karakteristik dari clsMstEmployeeTransport
    ''' </summary>
    Public Class clsMstEmployeeTransport

#Region " Members "

        ''' <summary>
        ''' Employee key the amount belongs to. It is stored exactly as given and stays Nothing
        ''' until set.
        ''' </summary>
        Private mEmployee_id As String
        ''' <summary>
        ''' Month and year are strings, so whatever format the caller uses is kept unchanged and is
        ''' never checked as a real month or year.
        ''' </summary>
        Private mEmployeesalary_month As String
        Private mEmployeesalary_year As String
        ''' <summary>
        ''' component_id and component_name are set independently, and nothing keeps the name in
        ''' step with the id.
        ''' </summary>
        Private mcomponent_id As String
        Private mcomponent_name As String
        ''' <summary>
        ''' A whole-number amount, so fractional values cannot be held. It reads as 0 until set.
        ''' </summary>
        Private mEmployeesalary_amount As Integer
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

        Public Property Employeesalary_month() As String
            Get
                Return Me.mEmployeesalary_month
            End Get
            Set(ByVal value As String)
                Me.mEmployeesalary_month = value
            End Set
        End Property

        Public Property Employeesalary_year() As String
            Get
                Return Me.mEmployeesalary_year
            End Get
            Set(ByVal value As String)
                Me.mEmployeesalary_year = value
            End Set
        End Property

        Public Property component_id() As String
            Get
                Return Me.mcomponent_id
            End Get
            Set(ByVal value As String)
                Me.mcomponent_id = value
            End Set
        End Property

        Public Property Employeesalary_amount() As Integer
            Get
                Return Me.mEmployeesalary_amount
            End Get
            Set(ByVal value As Integer)
                Me.mEmployeesalary_amount = value
            End Set
        End Property

        Public Property component_name() As String
            Get
                Return Me.mcomponent_name
            End Get
            Set(ByVal value As String)
                Me.mcomponent_name = value
            End Set
        End Property

#End Region

    End Class

End Namespace
