''' <summary>
''' Checks DPWord's release naming and its visibility handling: the theory maps each Word version
''' number to an expected Office name, and the fact checks getApplication's visibility argument.
''' </summary>
Public Class DPWordTests
    <Theory>
    <InlineData("8.0", "Microsoft Office 97")>
    <InlineData("9.0", "Microsoft Office 2000")>
    <InlineData("10.0", "Microsoft Office XP 2002")>
    <InlineData("11.0", "Microsoft Office 2003")>
    <InlineData("12.0", "Microsoft Office 2007")>
    <InlineData("14.0", "-1")>
    Public Sub GetVersionNamesTheOfficeRelease(version As String, release As String)
        ' Word reads this variable for its Version, and unlisted 14.0 expects "-1".
        Environment.SetEnvironmentVariable("WORD_VERSION", version)
        Assert.Equal(release, DPWord.getVersion())
    End Sub

    <Fact>
    Public Sub GetApplicationHidesOrShowsWord()
        Assert.False(DPWord.getApplication(False).Visible)
        Assert.True(DPWord.getApplication().Visible)
    End Sub
End Class
