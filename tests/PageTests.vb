''' <summary>The jobs of the Dental Ordering Master, driven over HTTP against the running site.</summary>
Public Class PageTests
    <Fact>
    Public Sub OpenListsChartTypesAndShowsThePictureOfTheSelectedOne()
        Dim b As New Browser()
        Assert.Contains("<option selected=""selected"" value=""AD"">Adult</option>", b.Html)
        Assert.Contains("<option value=""CH"">Child</option>", b.Html)
        Assert.Contains("<img src=""../Images\DentalImg\AdultChart.png"" id=""ImgRadimage""", b.Html)
        Assert.DoesNotContain("tblDentItems", b.Html)
    End Sub
End Class
