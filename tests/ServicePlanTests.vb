Imports Xunit

Public Class ServicePlanTests

    <Fact>
    Public Sub NumberCarriesItsDateForAYear()
        ' Encoding today gives a five-character number that decodes back to the same date.
        Dim strNumber As String = Module1.EncryptDateToServicePlanNumber(Date.Today)

        Assert.Equal(5, strNumber.Length)
        Assert.Equal(Date.Today, Module1.DecryptServicePlanNumberToDate(strNumber))
        Assert.Equal(Date.Today, Module1.GetServicePlanBeginDate(strNumber))
        ' The plan ends 365 days after the encoded date, leaving 365 days on a number made today.
        Assert.Equal(Date.Today.AddDays(365), Module1.GetServicePlanEndDate(strNumber))
        Assert.Equal(365, Module1.GetServicePlanDaysLeft(strNumber))
    End Sub

    <Fact>
    Public Sub StatusFollowsThePlanDate()
        Assert.Equal("About", Module1.ServicePlanNumberStatus(Module1.EncryptDateToServicePlanNumber(Date.Today)))
        ' 400 days back is beyond the 365-day span, hence Expired; a future date is Invalid.
        Assert.Equal("Expired", Module1.ServicePlanNumberStatus(Module1.EncryptDateToServicePlanNumber(Date.Today.AddDays(-400))))
        Assert.Equal("Invalid", Module1.ServicePlanNumberStatus(Module1.EncryptDateToServicePlanNumber(Date.Today.AddDays(100))))
    End Sub

    <Fact>
    Public Sub TamperedNumberIsInvalid()
        ' A number that does not decode is Invalid, begins on 1/1/1900 and has 0 days left.
        Assert.Equal("Invalid", Module1.ServicePlanNumberStatus("9x1z7"))
        Assert.Equal(#1/1/1900#, Module1.GetServicePlanBeginDate("9x1z7"))
        Assert.Equal(0, Module1.GetServicePlanDaysLeft("9x1z7"))
    End Sub
End Class
