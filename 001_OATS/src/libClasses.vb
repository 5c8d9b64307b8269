''' <summary>
''' Holds helpers for option pricing and margin. OptionPrice prices European options with a
''' Black-Scholes formula and finds implied volatility by shrinking a bracket. NotionalVal turns
''' margin tables from a web-service string into a balance requirement, and FieldIdTools builds the
''' field-ID JSON used in requests. OptionPrice keeps spot, strike and time to expiry in Shared
''' fields, so OPriceBS and calDGVBS work on whatever impliedVolatility last stored there. ExpDate,
''' ContractInfo and clsStoredOrder are plain records, and ContractInfo can also compute a
''' position's result at a given underlying price.
''' </summary>
Public Class OptionPrice

    ''' <summary>
    ''' Spot, strike and expiry are shared by all callers. impliedVolatility sets SP, XP and tDate,
    ''' and OPInitialize derives tDbl, the time in years.
    ''' </summary>
    Private Shared SP As Double
    Private Shared XP As Double
    Private Shared sigma As Double
    Private Shared tDate As Date
    Private Shared tDbl As Double
    Private Shared dt As Double
    Private Const DayofYear As Integer = 365
    Private Shared Df As Double

    ''' <summary>
    ''' Filled only on the instance that calDGVBS returns.
    ''' </summary>
    Public Gamma As Double
    Public Delta As Double
    Public Vega As Double

    Private tmpDelta As Double
    Private tmpGamma As Double
    ''' <summary>
    ''' Coefficients of the polynomial used by CND.
    ''' </summary>
    Private Const a1 = 0.31938153
    Private Const a2 = -0.356563782
    Private Const a3 = 1.781477937
    Private Const a4 = -1.821255978
    Private Const a5 = 1.330274429


    ''' <summary>
    ''' Annual rate, used as a continuous rate in every formula below. initInterestRate resets it to
    ''' 0.03 when the string cannot be converted.
    ''' </summary>
    Public Shared optionInterestRate As Double = 0.03

    Public Shared Sub initInterestRate(ByVal rawString As String)
        Try
            optionInterestRate = CDbl(rawString)
        Catch ex As Exception
            optionInterestRate = 0.03
        End Try
    End Sub

    ''' <summary>
    ''' tDbl is the day count from iStartDate to the stored tDate, divided by 365. For example, 73
    ''' days gives 0.2. tDate must already be set. An expiry on or before the start date gives tDbl
    ''' &lt;= 0, and the pricing functions then return 0.
    ''' </summary>
    Public Shared Sub OPInitialize(ByVal iStartDate As Date)
        todayDate = Today
        tDbl = DateDiff("d", iStartDate, tDate) / 365

    End Sub

    ''' <summary>
    ''' Approximates the standard normal cumulative distribution. The polynomial in k = 1/(1 +
    ''' 0.2316419|x|), times the normal density, gives the lower tail at -|x|. For x &gt;= 0,
    ''' symmetry gives 1 minus that tail. A runtime error returns 0.
    ''' </summary>
    Private Shared Function CND(ByVal x As Double) As Double

        On Error GoTo errCall

        Dim Expo As Double
        Dim k As Double
        Expo = Math.Abs(x)
        k = 1 / (1 + 0.2316419 * Expo)
        CND = 0.3989422804 * Math.Exp(-0.5 * Expo * Expo) * (a1 * k + a2 * k ^ 2 + a3 * k ^ 3 + a4 * k ^ 4 + a5 * k ^ 5)
        If x >= 0 Then CND = 1 - CND

        Exit Function
errCall:
        CND = 0

    End Function

    ''' <summary>
    ''' Black-Scholes price from the Shared SP, XP and tDbl with volatility lSigma. "C" gives a call
    ''' and any other string a put. It returns 0 when spot, strike, volatility or time is not
    ''' positive, and on any runtime error. lSigma is also stored in the Shared sigma.
    ''' </summary>
    Public Shared Function OPriceBS(ByVal CallPut As String, ByVal lSigma As Double) As Double
        On Error GoTo errCall
        Dim D1 As Double
        Dim D2 As Double
        Dim sigmaT As Double

        If SP > 0 And XP > 0 And lSigma > 0 And tDbl > 0 Then
            sigma = lSigma
            sigmaT = sigma * Math.Sqrt(tDbl)
            ' D1 = (ln(S/X) + (r + σ²/2)t)/(σ√t) and D2 = D1 − σ√t. For example, S = X, r = 0.03,
            ' σ = 0.2 and t = 1 give D1 = 0.25 and D2 = 0.05.
            D1 = (Math.Log(SP / XP) + (optionInterestRate + sigma * sigma / 2) * tDbl) / sigmaT
            D2 = D1 - sigmaT
            If CallPut = "C" Then
                OPriceBS = SP * CND(D1) - XP * Math.Exp(-optionInterestRate * tDbl) * CND(D2)
            Else
                OPriceBS = XP * Math.Exp(-optionInterestRate * tDbl) * CND(-D2) - SP * CND(-D1)
            End If
        Else
            OPriceBS = 0
        End If
        Exit Function
errCall:
        OPriceBS = 0
    End Function

    ''' <summary>
    ''' Returns a new OptionPrice holding delta, gamma and vega for the stored inputs and lSigma.
    ''' All three are 0 when an input is not positive, or on error. df is the normal density at D1,
    ''' so gamma = df/(Sσ√t) and vega = S·df·√t, the latter per unit of volatility.
    ''' </summary>
    Public Shared Function calDGVBS(ByVal CallPut As String, ByVal lSigma As Double) As OptionPrice
        On Error GoTo errCall

        Dim D1 As Double
        Dim D2 As Double
        Dim sigmaT As Double
        Dim df As Double

        Dim o As New OptionPrice

        If SP > 0 And XP > 0 And lSigma > 0 And tDbl > 0 Then
            sigma = lSigma
            sigmaT = sigma * Math.Sqrt(tDbl)
            D1 = (Math.Log(SP / XP) + (optionInterestRate + sigma * sigma / 2) * tDbl) / sigmaT
            df = 0.3989422804 / Math.Exp((0.5 * D1 * D1))
            If CallPut = "C" Then
                o.Delta = CND(D1)
            Else
                ' Put delta is −N(−D1), which lies between −1 and 0.
                o.Delta = -1 * CND(-D1)
            End If

            o.Gamma = df / (SP * sigma * Math.Sqrt(tDbl))
            o.Vega = SP * df * Math.Sqrt(tDbl)
            Return o
        Else
            o.Delta = 0
            o.Gamma = 0
            o.Vega = 0
            Return o
        End If
        Exit Function
errCall:
        o.Delta = 0
        o.Gamma = 0
        o.Vega = 0
        Return o
    End Function


    ''' <summary>
    ''' Finds the σ at which OPriceBS matches iPrice, searching between 0.01 and 1.999. It stores
    ''' iSP, iXP and iTDate in the Shared fields and measures time from today, so later OPriceBS and
    ''' calDGVBS calls use these inputs. It returns 0 when the price lies outside the prices at the
    ''' two bracket ends, or when no σ is found within 50 steps.
    ''' </summary>
    Public Shared Function impliedVolatility(ByVal iSP As Double, ByVal iXP As Double, ByVal iCP As String, ByVal iTDate As Date, ByVal iPrice As Double) As Double
        Dim TheoPrice0 As Double
        Dim TheoPrice1 As Double
        Dim TheoPrice As Double
        Dim Price0 As Double
        Dim Price1 As Double
        Dim CurPrice As Double
        Dim Price As Double
        Dim BreakOnError As Boolean
        Dim sigma0 As Double
        Dim sigma1 As Double
        Dim sigma As Double

        Dim loopC As Long

        sigma0 = 0.01
        sigma1 = 1.999
        SP = iSP
        XP = iXP
        tDate = iTDate
        OPInitialize(Today)
        TheoPrice0 = OPriceBS(iCP, sigma0)
        Price0 = Math.Abs(TheoPrice0)
        TheoPrice1 = OPriceBS(iCP, sigma1)
        Price1 = Math.Abs(TheoPrice1)
        Price = Math.Abs(iPrice)
        ' The product is negative when iPrice does not lie between the two end prices.
        If (TheoPrice0 - iPrice) * (iPrice - TheoPrice1) < 0 Then
            impliedVolatility = 0
            Exit Function
        End If
        BreakOnError = True
        Do Until loopC >= 50 Or Not BreakOnError
            loopC = loopC + 1
            ' When both end prices are above 1 and neither is within 0.1% of the target, the next
            ' σ weights each end by the other end's price gap, which leans toward the closer end.
            ' Otherwise the bracket is halved. Example: σ0 = 0.1 and σ1 = 0.5 with gaps 3 and 1
            ' give σ = (0.5·3 + 0.1·1)/4 = 0.4.
            If Price0 > 1 And Price1 > 1 Then
                If Math.Abs((Price0 - Price) / Price) > 0.001 And Math.Abs((Price1 - Price) / Price) > 0.001 Then
                    sigma = (sigma1 * Math.Abs(Price0 - Price) + sigma0 * Math.Abs(Price1 - Price)) / (Math.Abs(Price0 - Price) + Math.Abs(Price1 - Price))
                Else
                    sigma = (sigma0 + sigma1) / 2
                End If
            Else
                sigma = (sigma0 + sigma1) / 2
            End If
            TheoPrice = OPriceBS(iCP, sigma)
            CurPrice = Math.Abs(TheoPrice)
            ' Stops once the relative error is under 5e-9. Otherwise the new point replaces the
            ' end whose price lies on the same side of the target, which keeps the target
            ' bracketed.
            If Math.Abs((CurPrice - Price) / Price) < 0.000000005 Then
                impliedVolatility = sigma
                BreakOnError = False
            ElseIf (TheoPrice0 - iPrice) * (TheoPrice - iPrice) > 0 Then
                sigma0 = sigma
                TheoPrice0 = TheoPrice
                Price0 = CurPrice
            Else
                sigma1 = sigma
                TheoPrice1 = TheoPrice
                Price1 = CurPrice
            End If
        Loop
    End Function
End Class
''' <summary>
''' Two tables of notional-value levels: one for the total, one for a single position. Within each
''' level the ratio rises linearly from ratio at NovVal to CellingRatio at CellingNovVal.
''' </summary>
Public Class NotionalVal
    Public Structure NotionlValLevel
        Public NovVal As Double
        Public ratio As Double
        Public CellingNovVal As Double
        Public CellingRatio As Double
    End Structure

    Public Structure TotNotionlValLevel
        Public NovVal As Double
        Public Ratio As Double
        Public CellingNovVal As Double
        Public CellingRatio As Double
    End Structure
    ''' <summary>
    ''' Levels are kept in the order parsed. GetBalReqByNotionalValue relies on that order being
    ''' ascending by NovVal.
    ''' </summary>
    Private totNotValLUT As New ArrayList
    Private indNotValLUT As New ArrayList

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Replaces the total table from records split by "~%~", with fields split by "~:~" in the
    ''' order floor, ratio, ceiling, ceiling ratio. Records with fewer than four fields, or with -1
    ''' as the fourth field, are skipped. A non-numeric field throws, leaving the table holding the
    ''' records parsed before it.
    ''' </summary>
    Public Sub SetTotLUTByWebSvrResult(ByVal wsRes As String)
        If totNotValLUT.Count > 0 Then
            totNotValLUT.Clear()
        End If
        Dim resSets() As String = Split(wsRes, "~%~")
        For Each resSet As String In resSets
            Dim details() As String = Split(resSet, "~:~")
            If details.Length > 3 Then
                If details(0) IsNot Nothing AndAlso details(1) IsNot Nothing AndAlso details(2) IsNot Nothing AndAlso CLng(details(3)) <> -1 Then
                    Dim NVL As New TotNotionlValLevel
                    NVL.NovVal = Double.Parse(details(0))
                    NVL.Ratio = Double.Parse(details(1))
                    NVL.CellingNovVal = Double.Parse(details(2))
                    NVL.CellingRatio = Double.Parse(details(3))
                    totNotValLUT.Add(NVL)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same format and rules as SetTotLUTByWebSvrResult, filling the per-position table.
    ''' </summary>
    Public Sub SetIndLUTByWebSvrResult(ByVal wsRes As String)
        If indNotValLUT.Count > 0 Then
            indNotValLUT.Clear()
        End If

        Dim resSets() As String = Split(wsRes, "~%~")
        For Each resSet As String In resSets
            Dim details() As String = Split(resSet, "~:~")
            If details.Length > 3 Then
                If details(0) IsNot Nothing AndAlso details(1) IsNot Nothing AndAlso details(2) IsNot Nothing AndAlso CLng(details(3)) <> -1 Then
                    Dim NVL As New NotionlValLevel
                    NVL.NovVal = Double.Parse(details(0))
                    NVL.ratio = Double.Parse(details(1))
                    NVL.CellingNovVal = Double.Parse(details(2))
                    NVL.CellingRatio = Double.Parse(details(3))
                    indNotValLUT.Add(NVL)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Computes a requirement from each table and returns the larger one, setting isTot to True
    ''' when the total table's figure wins. Ties give the per-position figure with isTot False, and
    ''' two empty tables return 0.
    ''' </summary>
    Public Function GetBalReqByNotionalValue(ByVal osNotVal As Double, ByVal osTotNotVal As Double, ByRef isTot As Boolean) As Double
        Dim totalBalReq As Double
        Dim totBalReq As Double = 0
        ' Keeps the last level whose floor is at or below the value, stopping at the first level
        ' above it. The requirement is the value times the interpolated ratio, and a value below
        ' the first floor gives 0. Example: floor 100, ceiling 200, ratios 0.1 to 0.2 and value
        ' 150 give ratio 0.15 and 22.5.
        For Each nvl As TotNotionlValLevel In totNotValLUT
            If nvl.NovVal <= osTotNotVal Then
                Dim ratio As Double = (osTotNotVal - nvl.NovVal) / (nvl.CellingNovVal - nvl.NovVal) * (nvl.CellingRatio - nvl.Ratio) + nvl.Ratio
                totBalReq = osTotNotVal * ratio
            Else
                Exit For
            End If
        Next
        Dim indTotBalReq As Double = 0
        For Each nvl As NotionlValLevel In indNotValLUT
            If nvl.NovVal <= osNotVal Then
                Dim ratio As Double = (osNotVal - nvl.NovVal) / (nvl.CellingNovVal - nvl.NovVal) * (nvl.CellingRatio - nvl.ratio) + nvl.ratio
                indTotBalReq = osNotVal * ratio
            Else
                Exit For
            End If
        Next
        If totBalReq > indTotBalReq Then
            totalBalReq = totBalReq
            isTot = True
        Else
            totalBalReq = indTotBalReq
            isTot = False
        End If
        Return totalBalReq
    End Function


End Class

Public Class FieldIdTools
    ''' <summary>
    ''' Builds {"fids":["a","b"]} from the list's items in order, each converted with CStr and
    ''' wrapped in double quotes. A null or empty list gives {"fids":null}.
    ''' </summary>
    Public Shared Function CreateFidJSON(ByVal strList As ArrayList) As String

        If strList Is Nothing OrElse strList.Count = 0 Then
            Return "{""fids"":null}"
        End If

        Dim jstr As String = "{""fids"":["
        Dim str As String

        Dim i As Integer = 0

        For Each s As Object In strList
            str = CStr(s)
            jstr &= """" & str & """"
            ' Commas go only between items, never after the last.
            If i < strList.Count - 1 Then
                jstr &= ","
            End If
            i += 1
        Next

        jstr &= "]}"

        Return jstr
    End Function
End Class

Public Class ExpDate
    Public yearMonth As String
    Public year As Long
    Public month As Long
    Public day As Long
    Public exDate As Date
End Class

Public Class ContractInfo
    Public contract As String
    Public quantity As Integer
    Public price As Double
    Public strikePrice As Double
    Public side As String
    Public PL As Hashtable
    ''' <summary>
    ''' Each loosely typed argument is converted with CStr, CInt or CDbl, so a value that cannot be
    ''' converted throws.
    ''' </summary>
    Public Sub New(ByVal t_contract As Object, ByVal t_quantity As Object, ByVal t_price As Object, ByVal t_strikePrice As Object, ByVal t_side As Object)
        contract = CStr(t_contract)
        quantity = CInt(t_quantity)
        price = CDbl(t_price)
        strikePrice = CDbl(t_strikePrice)
        side = CStr(t_side)
    End Sub

    ''' <summary>
    ''' Result at expiry for underlying price Key: intrinsic value minus premium, times |quantity|,
    ''' with a negative quantity flipping the sign for a short position. Side "Call" means a call
    ''' and any other value a put. Example: short 2 calls, strike 100, premium 5, Key 110 gives
    ''' (10·2 − 5·2)·(−1) = −10. A trace line is written to the console on each call.
    ''' </summary>
    Public Function CalPL(ByVal Key As Double)
        Dim CP As Integer
        If quantity < 0 Then
            CP = -1
        Else
            CP = 1
        End If
        If side = "Call" Then
            Console.WriteLine("C " & Key & "  " & strikePrice & " " & quantity & " " & price & " " & CP)
            Return (Math.Max(Key - strikePrice, 0) * Math.Abs(quantity) * CP - price * Math.Abs(quantity) * CP)
        Else
            Console.WriteLine("P " & Key & "  " & strikePrice & " " & quantity & " " & price & " " & CP)
            Return Math.Max(strikePrice - Key, 0) * Math.Abs(quantity) * CP - price * Math.Abs(quantity) * CP
        End If


    End Function
End Class

Public Class clsStoredOrder
    Public Acct As String, OCont As String, OPrice As Double, OQty As Integer, OBuySell As Integer, OOC As Integer, Fired As Boolean, myKey As String, CoverPut As Boolean, OrderFlag As Integer
End Class
