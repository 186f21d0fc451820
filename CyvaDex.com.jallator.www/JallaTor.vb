Option Strict Off
Option Explicit On

Namespace Global.CyvaDex

    ''' <summary>
    ''' The gateway client the program's screens use: set the merchant (SourceKey, Pin,
    ''' UseSandbox), the amounts and the card or check, call one operation, then read the result
    ''' members. Every call goes through the proxy, so a SOAP fault or a transport error is thrown
    ''' to the caller.
    ''' </summary>
    Public Class JallaTor

        ''' <summary>
        ''' Each operation reads SourceKey, Pin and UseSandbox afresh, through GetToken and
        ''' GetService, and keeps no proxy or token between calls, so a change to these members
        ''' takes effect on the next call.
        ''' </summary>
        Public Property SourceKey As String
        Public Property Pin As String
        Public Property UseSandbox As Boolean

        ''' <summary>
        ''' Request and Capture convert Amount and Tax with CDbl, so the value sent is the nearest
        ''' Double; for example, 12.34D goes out as the binary value closest to 12.34, not as
        ''' exactly 12.34.
        ''' </summary>
        Public Property Amount As Decimal
        Public Property Tax As Decimal
        Public Property Description As String
        Public Property CardHolder As String
        Public Property BillingPhone As String
        Public Property Clerk As String
        Public Property Software As String
        Public Property PoNum As String
        Public Property Invoice As String
        Public Property OrderID As String
        Public Property Comments As String
        Public Property CustID As String

        ''' <summary>
        ''' Only eCheckSale copies these check members into a request. The card operations send none
        ''' of them.
        ''' </summary>
        Public Property CheckRouting As String
        Public Property CheckAccount As String
        Public Property CheckNum As String
        Public Property AccountType As String
        Public Property CheckFormat As String
        ''' <summary>The raw MICR line of the check.</summary>
        Public Property MicrDataEncoding As String
        Public Property CheckImageFront As String
        Public Property CheckImageBack As String
        Public Property CheckImageEncoding As String
        Public Property DLnum As String
        Public Property DLstate As String

        ''' <summary>
        ''' CardRequest copies these card and AVS members, so Sale, AuthOnly, Credit and PostAuth
        ''' send them; eCheckSale does not.
        ''' </summary>
        Public Property CardNumber As String
        ''' <summary>Expiration as MMYY.</summary>
        Public Property CardExp As String
        Public Property CardCode As String
        ''' <summary>Track data read by the swiper.</summary>
        Public Property MagStripe As String
        Public Property Street As String
        Public Property Zip As String
        ''' <summary>The transaction that VoidTransaction and Capture act on.</summary>
        Public Property RefNum As String

        ''' <summary>
        ''' Fill overwrites all eleven result members after a reply. VoidTransaction writes only
        ''' ResultCode and Result, so the other members keep the values from the previous call. If a
        ''' call throws, Fill never runs and every result member keeps its old value.
        ''' </summary>
        Public Property ResultCode As String
        Public Property Result As String
        Public Property ResultRefNum As String
        ''' <summary>Filled by each call but VoidTransaction; also the authorization code that PostAuth sends.</summary>
        Public Property AuthCode As String
        Public Property AvsResult As String
        Public Property AvsResultCode As String
        Public Property Cvv2Result As String
        Public Property Cvv2ResultCode As String
        Public Property Batch As String
        Public Property ErrorCode As String
        Public Property ErrorMesg As String

        ''' <summary>
        ''' The merchant's token: the PIN hash is the lowercase hex MD5 of SourceKey, a fresh GUID
        ''' seed and the PIN, in that order, over their Encoding.Default bytes.
        ''' </summary>
        Public Shared Function GetToken(ByVal sourceKey As String, ByVal pin As String) As CyvaDex.com.jallator.www.ueSecurityToken
            ' A new GUID seed is made on each call, so two tokens for the same key and PIN carry
            ' different hashes; the token is built for one request.
            Dim token As New CyvaDex.com.jallator.www.ueSecurityToken()
            token.SourceKey = sourceKey
            Dim hash As New CyvaDex.com.jallator.www.ueHash()
            hash.Type = "md5"
            hash.Seed = System.Guid.NewGuid().ToString()
            ' The three strings are joined with no separator. A Nothing key or PIN joins as empty
            ' text under the & operator. For characters outside ASCII, the bytes depend on
            ' Encoding.Default on the running platform.
            Dim data() As Byte = System.Security.Cryptography.MD5.Create().ComputeHash(System.Text.Encoding.Default.GetBytes(sourceKey & hash.Seed & pin))
            Dim sb As New System.Text.StringBuilder()
            For Each b As Byte In data
                ' "x2" writes each byte as two lowercase hex digits with a leading zero, so byte
                ' 10 becomes "0a". MD5's 16 bytes give a 32-character hash.
                sb.Append(b.ToString("x2"))
            Next
            hash.HashValue = sb.ToString()
            token.PinHash = hash
            Return token
        End Function

        ''' <summary>
        ''' The proxy on the sandbox setting's URL, or on the live setting's URL, which the proxy
        ''' starts with.
        ''' </summary>
        Public Shared Function GetService(ByVal useSandbox As Boolean) As CyvaDex.com.jallator.www.jallatorService
            ' A new proxy is made for each operation. When useSandbox is False, Url is left at the
            ' value the proxy starts with.
            Dim svc As New CyvaDex.com.jallator.www.jallatorService()
            If useSandbox Then svc.Url = CyvaDex.com.jallator.www.My.MySettings.Default.CyvaDex_com_jallator_www_jallatorSandbox
            Return svc
        End Function

        Public Sub eCheckSale()
            ' This uses Request rather than CardRequest, so the check request carries the shared
            ' holder and detail fields but no card data.
            Dim req As CyvaDex.com.jallator.www.TransactionRequestObject = Me.Request()
            req.CheckData = New CyvaDex.com.jallator.www.CheckData()
            req.CheckData.Routing = Me.CheckRouting
            req.CheckData.Account = Me.CheckAccount
            req.CheckData.CheckNumber = Me.CheckNum
            req.CheckData.AccountType = Me.AccountType
            req.CheckData.CheckFormat = Me.CheckFormat
            req.CheckData.MICR = Me.MicrDataEncoding
            req.CheckData.ImageFront = Me.CheckImageFront
            req.CheckData.ImageBack = Me.CheckImageBack
            req.CheckData.ImageEncoding = Me.CheckImageEncoding
            req.CheckData.DriversLicense = Me.DLnum
            req.CheckData.DriversLicenseState = Me.DLstate
            Me.Fill(GetService(Me.UseSandbox).runCheckSale(GetToken(Me.SourceKey, Me.Pin), req))
        End Sub

        Public Sub Sale()
            ' Sale, AuthOnly and Credit build the same card request and differ only in the service
            ' method they call.
            Me.Fill(GetService(Me.UseSandbox).runSale(GetToken(Me.SourceKey, Me.Pin), Me.CardRequest()))
        End Sub

        Public Sub AuthOnly()
            Me.Fill(GetService(Me.UseSandbox).runAuthOnly(GetToken(Me.SourceKey, Me.Pin), Me.CardRequest()))
        End Sub

        Public Sub Credit()
            Me.Fill(GetService(Me.UseSandbox).runCredit(GetToken(Me.SourceKey, Me.Pin), Me.CardRequest()))
        End Sub

        Public Sub PostAuth()
            Dim req As CyvaDex.com.jallator.www.TransactionRequestObject = Me.CardRequest()
            ' Fill replaces AuthCode after every other operation, so right after a Sale it holds
            ' that sale's code. Set AuthCode just before PostAuth when a different code must be
            ' sent.
            req.AuthCode = Me.AuthCode
            Me.Fill(GetService(Me.UseSandbox).postAuth(GetToken(Me.SourceKey, Me.Pin), req))
        End Sub

        Public Sub Capture()
            ' Only RefNum and Amount are sent. The customer, detail and card members are ignored
            ' here.
            Me.Fill(GetService(Me.UseSandbox).captureTransaction(GetToken(Me.SourceKey, Me.Pin), Me.RefNum, CDbl(Me.Amount)))
        End Sub

        ''' <summary>The gateway answers a void with True or False: "A" or "D" here.</summary>
        Public Sub VoidTransaction()
            ' The void acts on RefNum, not ResultRefNum. To void a sale just run, copy
            ' ResultRefNum into RefNum first.
            If GetService(Me.UseSandbox).voidTransaction(GetToken(Me.SourceKey, Me.Pin), Me.RefNum) Then
                Me.ResultCode = "A"
                Me.Result = "Approved"
            Else
                Me.ResultCode = "D"
                Me.Result = "Declined"
            End If
        End Sub

        ''' <summary>
        ''' This builds the part shared by card and check requests. Of the billing address, only the
        ''' phone is set.
        ''' </summary>
        Private Function Request() As CyvaDex.com.jallator.www.TransactionRequestObject
            Dim req As New CyvaDex.com.jallator.www.TransactionRequestObject()
            req.AccountHolder = Me.CardHolder
            req.CustomerID = Me.CustID
            req.Software = Me.Software
            req.BillingAddress = New CyvaDex.com.jallator.www.Address()
            req.BillingAddress.Phone = Me.BillingPhone
            req.Details = New CyvaDex.com.jallator.www.TransactionDetail()
            req.Details.Amount = CDbl(Me.Amount)
            req.Details.Tax = CDbl(Me.Tax)
            req.Details.Description = Me.Description
            req.Details.Invoice = Me.Invoice
            req.Details.OrderID = Me.OrderID
            req.Details.PONum = Me.PoNum
            req.Details.Comments = Me.Comments
            req.Details.Clerk = Me.Clerk
            Return req
        End Function

        Private Function CardRequest() As CyvaDex.com.jallator.www.TransactionRequestObject
            Dim req As CyvaDex.com.jallator.www.TransactionRequestObject = Me.Request()
            req.CreditCardData = New CyvaDex.com.jallator.www.CreditCardData()
            req.CreditCardData.CardNumber = Me.CardNumber
            req.CreditCardData.CardExpiration = Me.CardExp
            req.CreditCardData.CardCode = Me.CardCode
            req.CreditCardData.MagStripe = Me.MagStripe
            req.CreditCardData.AvsStreet = Me.Street
            req.CreditCardData.AvsZip = Me.Zip
            Return req
        End Function

        Private Sub Fill(ByVal r As CyvaDex.com.jallator.www.TransactionResponse)
            ' Several reply fields are renamed here: CardCodeResult to Cvv2Result, BatchNum to
            ' Batch and Error to ErrorMesg. A Nothing response raises NullReferenceException on
            ' this first read, before any member is changed.
            Me.ResultCode = r.ResultCode
            Me.Result = r.Result
            Me.ResultRefNum = r.RefNum
            Me.AuthCode = r.AuthCode
            Me.AvsResult = r.AvsResult
            Me.AvsResultCode = r.AvsResultCode
            Me.Cvv2Result = r.CardCodeResult
            Me.Cvv2ResultCode = r.CardCodeResultCode
            Me.Batch = r.BatchNum
            Me.ErrorCode = r.ErrorCode
            Me.ErrorMesg = r.Error
        End Sub
    End Class
End Namespace
