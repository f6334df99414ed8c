''' <summary>
''' Checks that a series written to the data folder before startup is loaded into seriesList and
''' drawn as a panel showing its name.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartListsStoredSeries()
        Run(Sub()
                WriteSerie("101", "Stored Show", "1;1;2010-01-01;false")
                StartMain()
                Assert.Contains(seriesList, Function(s) s.seriesName = "Stored Show")
                Assert.Contains(Main.flp_leftSide.Controls.OfType(Of seriePanel), Function(p) p.lbl_serieName.Text = "Stored Show")
            End Sub)
    End Sub
End Class
