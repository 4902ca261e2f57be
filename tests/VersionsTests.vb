Imports System.IO

Public Class VersionsTests

    ''' <summary>
    ''' Writes the list to a temporary file, passes its path as the versions source and compares it
    ''' against 1.0.0. The flag from OnEndCompareVersion is returned.
    ''' </summary>
    Private Function Compare(ByVal list As String) As Boolean
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllText(file, list)
        Dim versions As New TaldaRel.clVersions
        Return WaitFor(Of Boolean)(Sub(report)
                                       AddHandler versions.OnEndCompareVersion, Sub(maj) report(maj)
                                       versions.BeginCompareVersion(New Version("1.0.0"), file)
                                   End Sub)
    End Function

    <Fact>
    Public Sub OnlyALaterVersionOfThisSoftwareIsAnUpdate()
        Assert.True(Compare("<softwares><software name=""LiveBox AutoReboot"" lastversion=""1.2.0"" /></softwares>"))
        ' An equal version is not an update, and an entry with another name is ignored even when
        ' its version is higher.
        Assert.False(Compare("<softwares><software name=""LiveBox AutoReboot"" lastversion=""1.0.0"" /></softwares>"))
        Assert.False(Compare("<softwares><software name=""Other"" lastversion=""9.0"" /></softwares>"))
    End Sub

End Class
