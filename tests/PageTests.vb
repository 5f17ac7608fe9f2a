Imports System.IO
Imports Xunit

Public Class PageTests
    Public Sub New()
        Seed()
    End Sub

    <Fact>
    Public Sub PageOpensWithTheHospitalsDecimalCount()
        ' The log file's size before the page opens; opening must add nothing to it, checked only
        ' when IPBILLING_LOG is set.
        Dim logged As Long = If(LogFile Is Nothing, 0, New FileInfo(LogFile).Length)
        Dim page As PageSession = New PageSession().Open()
        Assert.Equal("3", page.Value("hidDeccount"))
        If LogFile IsNot Nothing Then Assert.Equal(logged, New FileInfo(LogFile).Length)
    End Sub
End Class
