Imports System.Reflection
Imports Xunit

''' <summary>031_HRDLOANRPTWSDatasource: the payroll report row classes.</summary>
Public Class HRDLOANRPTWSDatasource
    <Fact>
    Public Sub EveryRowPropertyReadsBackWhatWasSetAndAmountsStartAtZero()
        ' These are the public types in the namespace, taken from the assembly that holds
        ' clsRkpLoan, and there must be exactly 12, so adding or removing a row class breaks this
        ' count.
        Dim types As List(Of Type) = (From t In GetType(Global.HRDLOANRPTWS.Datasource.clsRkpLoan).Assembly.GetTypes()
                                      Where t.IsPublic AndAlso t.Namespace = "HRDLOANRPTWS.Datasource").ToList
        Assert.Equal(12, types.Count)
        For Each t As Type In types
            ' Each row class needs a public parameterless constructor.
            Dim row As Object = Activator.CreateInstance(t)
            Dim props() As PropertyInfo = t.GetProperties()
            Dim values As New List(Of Object)
            For i As Integer = 0 To props.Length - 1
                ' Every Decimal property must read 0 before anything is set.
                If props(i).PropertyType Is GetType(Decimal) Then Assert.Equal(0D, props(i).GetValue(row))
                ' Strings get their own property name, and other types get the index plus one,
                ' converted. For example, a Decimal third property gets 3D, and ChangeType throws
                ' for a type that cannot be converted from Integer.
                values.Add(If(props(i).PropertyType Is GetType(String), props(i).Name, Convert.ChangeType(i + 1, props(i).PropertyType)))
                props(i).SetValue(row, values(i))
            Next
            For i As Integer = 0 To props.Length - 1
                ' Equals compares the boxed values, so a setter that changes or drops the value
                ' fails, with Type.Property as the message.
                Assert.True(values(i).Equals(props(i).GetValue(row)), t.Name & "." & props(i).Name)
            Next
        Next
    End Sub
End Class
