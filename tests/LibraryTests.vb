Imports Microsoft.VisualBasic.ApplicationServices
Imports ScreenAssist

Public Class SavingTimeTests
    <Fact>
    Public Sub FormatNameDateGivesFileAndFolderLabels()
        ' Every field is padded to two digits and the milliseconds to three, so 45 ms becomes
        ' ".045".
        Dim Stamp As New Date(2009, 3, 7, 8, 5, 4, 45)
        Assert.Equal("2009-03-07 08.05.04.045", SavingTime.FormatNameDate(Stamp, SavingTime.FormatMethod.File))
        Assert.Equal("2009-03", SavingTime.FormatNameDate(Stamp, SavingTime.FormatMethod.Folder))
    End Sub
End Class

Public Class ExpiredMilkTests
    ''' <summary>
    ''' Built from the program's own assembly, whose revision is 1, an odd number, so it counts as
    ''' the trial.
    ''' </summary>
    Private ReadOnly Trial As New ExpiredMilkClass(New AssemblyInfo(GetType(frmPrintScreen).Assembly), ExpiredMilkClass.Product.PrintScreen)

    <Fact>
    Public Sub OddRevisionIsTheTrialAndEvenTheFullVersion()
        ' The runtime library's assembly is used as a full version; the test asserts only that it
        ' does not count as a trial.
        Dim Full As New ExpiredMilkClass(New AssemblyInfo(GetType(Object).Assembly), ExpiredMilkClass.Product.PrintScreen)
        Assert.Equal(1, Trial.RefAppInfo.Version.MinorRevision)
        Assert.True(Trial.ThisIsATrialVersion)
        Assert.False(Full.ThisIsATrialVersion)
    End Sub

    <Fact>
    Public Sub TrialExpiresAfterFifteenDays()
        ' Fifteen days after installation is still within the trial; sixteen is past it.
        Assert.False(Trial.IsExpired(Now.AddDays(-15)))
        Assert.True(Trial.IsExpired(Now.AddDays(-16)))
    End Sub

    <Fact>
    Public Sub EachProductHasItsOwnLinks()
        ' The Other product has no page of its own, so both its buy link and its web page fall
        ' back to the homepage.
        Dim Other As New ExpiredMilkClass(Trial.RefAppInfo, ExpiredMilkClass.Product.Other)
        Assert.Equal("http://www.trialware.example/printscreen", Trial.AppsWebPage)
        Assert.Contains("item_number=ps1001", Trial.BuyLink)
        Assert.Equal(Other.SeltaRaHomepage, Other.BuyLink)
        Assert.Equal(Other.SeltaRaHomepage, Other.AppsWebPage)
    End Sub
End Class
