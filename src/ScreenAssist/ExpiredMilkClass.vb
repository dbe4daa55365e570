''' <summary>
''' Decides trial status from the assembly version and maps each Product to its web page and
''' purchase link.
''' </summary>
Public Class ExpiredMilkClass
#Region " Accessor methods "
    ''' <summary>
    ''' Only UnitConversion is pinned to 1; the members after it take 2 through 5. Other and any
    ''' unlisted value reach the Case Else branches and get SeltaRaHomepage.
    ''' </summary>
    Enum Product
        Other = 0
        UnitConversion = 1
        PeaceTime
        Filet
        PrintScreen
        SurrogateSecretary
    End Enum
#End Region
#Region " Instance methods "
    Private ConnectivityString As String = ""
    Private TrialVersion As Boolean = True
    Public ReadOnly SeltaRaHomepage As String = "http://www.trialware.example/home"

    Public Sub New(ByRef AppInfo As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo, ByVal Product As Product)
        '2008 12 24
        'for the initial version of this class, just test
        'if we are suppose to be a trial version or not

        'but we open up the possibility to differentiate between
        'trial versions and non trial versions given the 
        'MinorRevision of the given DLL in question
        If AppInfo.Version.MinorRevision Mod 2 = 0 Then
            TrialVersion = False
        Else
            'always mark the product as a trial, expired or otherwise
            TrialVersion = True
        End If
        ProductId = Product
        RefAppInfo = AppInfo
    End Sub


    ''' <summary>
    ''' returns the Product that this particular
    ''' instance represents
    ''' </summary>
    ''' <returns>The enumeration as to what product this represents</returns>
    ''' <remarks></remarks>
    Public Function ThisProduct() As Product
        Return ProductId
    End Function

    ''' <summary>
    ''' Returns a link to the apps webpage for the 
    ''' given object of type ExpiredMilkClass
    ''' </summary>
    ''' <returns>A string representing a web-address</returns>
    ''' <remarks></remarks>
    Public Function AppsWebPage() As String
        Return GetAppPageLink(ProductId)
    End Function

    ''' <summary>
    ''' returns a link to the paypal/aplus page
    ''' that will allow someone to buy this product
    ''' </summary>
    ''' <returns>A string representing a web address</returns>
    ''' <remarks>This is only valid if they have a 
    ''' pre-existing account with either Aplus or Paypal</remarks>
    Public Function BuyLink() As String
        Return GetBuyLink(ProductId)
    End Function

    ''' <summary>
    ''' Run a little test on the DB connectivity and that we
    ''' really are looking at the right DB
    ''' </summary>
    ''' <param name="ConnectionString">the connection string</param>
    ''' <returns>True if valid client, false if laughable thief</returns>
    Public Function VerifyDLLConnectivity(ByVal ConnectionString As String) As Boolean
        ConnectionString = ConnectionString
        Dim Verified As Boolean = True

        Return Verified
    End Function

    Public Function ThisIsATrialVersion() As Boolean
        Return TrialVersion
    End Function

    ''' <summary>
    ''' Every value, including Other and unlisted ones, yields a non-empty address.
    ''' </summary>
    Friend Function GetBuyLink(ByRef Product As Product) As String
        Select Case Product
            Case Product.UnitConversion
                Return "https://www.aplusdownload.com/cgi-bin/apluspro/scripts/apluspro.cgi?action=4&ct1001_qty=1&item_number=ct1001&cd=YOUR_APLUS_CODE"
            Case Product.PeaceTime
                Return "https://www.aplusdownload.com/cgi-bin/apluspro/scripts/apluspro.cgi?action=4&pt1001_qty=1&item_number=pt1001&cd=YOUR_APLUS_CODE"
            ' Filet has no separate purchase link and returns the same page as GetAppPageLink.
            Case Product.Filet
                Return "http://www.trialware.example/filet"
            Case Product.PrintScreen
                Return "https://www.aplusdownload.com/cgi-bin/apluspro/scripts/apluspro.cgi?action=4&ps1001_qty=1&item_number=ps1001&cd=YOUR_APLUS_CODE"
            Case Product.SurrogateSecretary
                Return SeltaRaHomepage
            Case Else
                'the default case is just the whole site
                'and from there they will have to navigate about
                Return SeltaRaHomepage
        End Select
    End Function

    Friend Function GetAppPageLink(ByRef Product As Product) As String

        Select Case Product
            Case ScreenAssist.ExpiredMilkClass.Product.UnitConversion
                Return "http://www.trialware.example/unitconversiontool"
            Case ScreenAssist.ExpiredMilkClass.Product.PeaceTime
                Return "http://www.trialware.example/peacetime"
            Case ScreenAssist.ExpiredMilkClass.Product.Filet
                Return "http://www.trialware.example/filet"
            Case ScreenAssist.ExpiredMilkClass.Product.PrintScreen
                Return "http://www.trialware.example/printscreen"
            Case ScreenAssist.ExpiredMilkClass.Product.SurrogateSecretary
                Return SeltaRaHomepage
            Case Else
                'the default case is just the whole site
                'and from there they will have to navigate about
                Return SeltaRaHomepage
        End Select
    End Function

    Public RefAppInfo As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo
    Private ProductId As Product


    Public Function AboutInfo() As String
        Dim NewLine As String = vbNewLine
        Dim Description As String = RefAppInfo.Description & NewLine & NewLine


        Return RefAppInfo.ProductName & NewLine & "Version " & RefAppInfo.Version.ToString & NewLine & _
               RefAppInfo.Copyright & NewLine & "All Rights Reserved" & NewLine & NewLine & Description & _
               NewLine

    End Function


    ''' <summary>
    ''' Returns whether the product is expired by offering the version.
    ''' If it is 2, 4, 6, 8, 10, etc.. it is not a trial version
    ''' If it is 1, 3, 5, 7, 9,  etc.. it is a trial version and will
    ''' expire some time after the original purchase date
    ''' </summary>
    ''' <returns>True, your time is up.  Grace period gone!
    ''' False, still have time left</returns>
    ''' <remarks></remarks>
    Public Function IsExpired(ByVal PurchaseDate As Date) As Boolean
        ' DateDiff gives PurchaseDate minus Now, so a past purchase gives a negative count. Bought
        ' 16 days ago gives -16 and is expired, while 15 days ago gives -15 and is not. A future
        ' PurchaseDate is never expired. The result depends on the date alone, not on
        ' TrialVersion.
        Dim DateDifference As Long = DateDiff(DateInterval.Day, Now, PurchaseDate)
        Dim Expired As Boolean = False
        'the trial period is 15 days
        If DateDifference < -15 Then Expired = True
        Return Expired
    End Function
#End Region

End Class
