''' <summary>
''' The same id string means different fields in different feeds. "P1" is both the security code and
''' the HKFE code, and "1" is the index code, the page code and STKADV. An id only has a meaning
''' together with the feed it came from.
''' </summary>
Module modFids
    'Field Name 	FID Hex 	Type		Size  J Index
    'Message Type 	300 	Character	1 	S    0
    'Message Time 	200 	Character	4 	    N/A
    'Feeder Time 	201 	Character	4 	    N/A
    Public Const FID_MSG_TYPE As String = "300"
    Public Const FID_MSG_TIME As String = "200"
    Public Const FID_FEEDER_TIME As String = "201"

    'Field Name 	FID Hex 	Type            Size J Index
    'Security Code 	  P1 	Character       5 	S    0
    'Security Name 	  P2 	Character       48 	S    0
    'Security Big 5 Name P3 	Character       16 	S    0
    'Security GB Name 	P4 	Character       16 	S    0
    'Nominal Price 	  P5 	Character       11 	J    1
    'Previous Close 	P6 	Character       11 	J    1
    'Percentage Change 	P7 	Character       11 	J    1
    'Dollar Change 	  P8 	Character       11 	J    1
    'Open Price 	  P9 	Character       11 	J    0
    'Day High 	      P10 	Character       11 	J    0
    'Day Low 	      P11 	Character       11 	J    0
    'Transaction 	  P12 	Character       6 	J    0
    'Shares Traded 	  P13 	Character       11 	J    0
    'Turnover 	      P14 	Character       11 	J    0
    'Lot Size 	      P15 	Character       9 	J    0
    Public Const FID_SECU_CODE As String = "P1"
    Public Const FID_SECU_NAME As String = "P2"
    Public Const FID_SECU_BIG5_NAME As String = "P3"
    Public Const FID_SECU_GB_NAME As String = "P4"
    Public Const FID_NOMI_PRICE As String = "P5"
    Public Const FID_PREV_CLOSE As String = "P6"
    Public Const FID_PERC_CHANG As String = "P7"
    Public Const FID_DOLL_CHANG As String = "P8"
    Public Const FID_OPEN_PRICE As String = "P9"
    Public Const FID_DAY_HIGH As String = "P10"
    Public Const FID_DAY_LOW As String = "P11"
    Public Const FID_TRANSACTION As String = "P12"
    Public Const FID_SHAR_TRADED As String = "P13"
    Public Const FID_TURNOVER As String = "P14"
    Public Const FID_LOT_SIZE As String = "P15"

    'Field Name 	FID  Hex 	Type 	Size 	J 	Index 	    Occurrence
    'Tick Time      P16 upto P31 	Character 	4 	N/A 	0 	10 ticks of done information:
    'Done Price 	P20 upto P23 	Character 	11 	J 	    0 	    Done Qty 	P24 upto P27 	Character 	 9 	J 	    0 	   Public Trade 
    'Type 	        P28 upto P31 	Character 	 1 	J 	    0 	Code 	    P136 upto P137 	Character 	6 	S 	0 

    Public Const FID_4TICK_TIME0 As String = "P16"
    Public Const FID_4DONE_PRICE0 As String = "P20"
    Public Const FID_4DONE_QTY0 As String = "P24"
    Public Const FID_4PUB_TRADE_TYP0 As String = "P28"

    'Field Name 	FID Hex 	Type 	    Size 	J 	Index 	Occurrence
    'Bid Price 	    P32 upto P33 	Character 	11 	J 	    0 	    5 levels of order book:
    'Ask Price 	    P33 upto P34 	Character 	11 	J 	    0 	    Bid Order 	P34 upto P38 	Character 	11 	J 	0 	Bid Share 	P44 upto P48 	Character 	9 	J 	0
    'Ask Share 	    P49 upto P53 	Character 	9 	J 	    0 	    Bid Broker 	P54 upto P93 	Character 	3 	J 	0 	    40 levels of broker ID:
    'Ask Broker 	P94 upto P133 	Character 	3 	J 	    0 	    Bid Broker Count 	P134 	Character 	3 	J 	0 	40 Something to pay attention to
    'Ask Broker Count 	P135 	Character 	3 	J 	    0

    Public Const FID_BID_PRICE As String = "P32"
    Public Const FID_ASK_PRICE As String = "P33"
    Public Const FID_5BID_ORDER0 As String = "P34"
    Public Const FID_5ASK_ORDER0 As String = "P39"
    Public Const FID_5BID_SHARE0 As String = "P44"
    Public Const FID_5ASK_SHARE0 As String = "P49"
    Public Const FID_40BID_BROKER0 As String = "P54"
    Public Const FID_40ASK_BROKER0 As String = "P94"
    Public Const FID_BID_BROKER_CNT As String = "P134"
    Public Const FID_ASK_BROKER_CNT As String = "P135"
    ''' <summary>
    ''' Free text takes P136 and P137, which is why the warrant flag sits at P138.
    ''' </summary>
    Public Const FID_2FREETEXT0 As String = "P136"
    Public Const FID_WR_CP_FLAG As String = "P138"

    'Price field
    ' 	Price field 	Currency values DE field, are sent as whole number and the number of decimal places the numbers have to be moved to the right 	How does the price fields apply 	Positive Validation 	Post Transmission validation 	Mandatory
    ' 	C 	Number of decimal places to move to the right: 3 	Prices are used as decimals for Bid price 	Checked for valid numbers, all should be 0 - 9. If field is blank or not valid number. displayed as  - - - - - . 	For 'P5', 'P6','P32','P33', Cannot check locally at Client side 	Compulsory for every message transmitted

    Public Const FID_SECU_SHORT_NAME As String = "320"
    Public Const FID_52_HIGH As String = "321"
    Public Const FID_52_LOW As String = "322"
    Public Const FID_EARN_VALUE As String = "323"
    Public Const FID_DIVIDEND As String = "324"

    Public Const FID_UNDERLYING As String = "330"
    Public Const FID_CONVERSION_RATIO As String = "331"
    Public Const FID_STRIKE As String = "332"
    Public Const FID_MATURITY As String = "333"
    Public Const FID_PREMIUM As String = "334"
    Public Const FID_GEARING As String = "335"
    Public Const FID_VOLATILITY As String = "336"
    Public Const FID_DELTA As String = "337"
    Public Const FID_CALL_WARRANT As String = "338"
    Public Const FID_PUT_WARRANT As String = "339"

    'Field Name 	FID Hex 	Type 	Size 	J 	Index
    'Hang Seng Index Code 	1 	Character 	5 	S 	1
    'Hang Seng Index Name 	2 	Character 	16 	S 	1
    'Hang Seng Index Value 	3 	Character 	11 	J 	1
    'Open 	4 	Character 	11 	J 	1
    'High 	5 	Character 	11 	J 	1
    'Low 	6 	Character 	11 	J 	1
    'Pre Close 	7 	Character 	11 	J 	1
    'Difference 	8 	Character 	11 	J 	1
    'Turn over 	9 	Character 	11 	J 	1

    Public Const FID_HSI_CODE As String = "1"
    Public Const FID_HSI_NAME As String = "2"
    Public Const FID_HSI_VALUE As String = "3"
    Public Const FID_HSI_OPEN As String = "4"
    Public Const FID_HSI_HIGH As String = "5"
    Public Const FID_HSI_LOW As String = "6"
    Public Const FID_HSI_PRE_CLOSE As String = "7"
    Public Const FID_HSI_DIFF As String = "8"
    Public Const FID_HSI_TURNOVER As String = "9"

    'Stages 	FID Hex 	Type            	Size 	J 	Index 	Occurrences
    'All Pages 	1 	    Character 	        1 	    S 	    0
    'Page 2 and Page 3 	2 	Character 	    2 	    S 	    0 	    Up to 23

    Public Const FID_PAGE_CODE As String = "1"
    Public Const FID_23PAGE_NUM0 As String = "2"

    'FIELD DEFINITIONS
    ' 	Byte offset 	Field Nature 	Field Name 	Field Size
    ' 	0-0 	    Header 	    STKADV 	1 byte

    Public Const FID_STKADV As String = "1"

    '######################################
    'HKFE
    'Field Name                     FID         Type    Size J   Index
    'Security Code                  P1          Char    5    S   0   
    'Open Interest                  P2          Char    7    J   0   
    'Previous Close                 P3          Char    11   J   0   
    'Year                           P4          Char    4    S   0   
    'Month                          P5          Char    2    S   0   
    'Day                            P6          Char    2    S   0   
    'Poems Number(Not used)         7           Char    10   J   0   
    'Contract Type                  P8          Char    1    S   0   
    'Contract Name                  P9          Char    32   S   0   
    'Decimal Place                  P10         Char    1    J   0   
    'Last                           P11         Char    12   J   0   
    'Open                           P12         Char    12   J   0   
    'High                           P13         Char    12   J   0   
    'Low                            P14         Char    12   J   0   
    'Settlement Price / Nominal     P15         Char    12   J   0   
    'Last Vol                       P16         Char    7    J   0   
    'Turnover                       P17         Char    18   J   0   
    'Field Name                     FID         Type    Size J   Index
    'Bid Price 1                    P400        Char    12   J   4   
    'Bid Price 2                    P401        Char    12   J   4   
    'Bid Price 3                    P402        Char    12   J   4   
    'Bid Price 4                    P403        Char    12   J   4   
    'Bid Price 5                    P404        Char    12   J   4   
    'Ask Price 1                    P410        Char    12   J   4   
    'Ask Price 2                    P411        Char    12   J   4   
    'Ask Price 3                    P412        Char    12   J   4   
    'Ask Price 4                    P413        Char    12   J   4   
    'Ask Price 5                    P414        Char    12   J   4   
    'Bid Quantity 1                 P170        Char    7    J   4   
    'Bid Quantity 2                 P171        Char    7    J   4   
    'Bid Quantity 3                 P172        Char    7    J   4   
    'Bid Quantity 4                 P173        Char    7    J   4   
    'Bid Quantity 5                 P174        Char    7    J   4   
    'Ask Quantity 1                 P180        Char    7    J   4   
    'Ask Quantity 2                 P181        Char    7    J   4   
    'Ask Quantity 3                 P182        Char    7    J   4   
    'Ask Quantity 4                 P183        Char    7    J   4   
    'Ask Quantity 5                 P184        Char    7    J   4   
    'Open Interest Balance          P38         Char    12   J   0   
    'Previous Close                 P39         Char    11   J   0   
    'change                         F40         Char    11   J   0   

    'Low                            P14         Char    12   J   0   
    'Type                           P42         Char    1    S   0   
    'ChiInfo                        43(F043??)  Char    17   S   0   change at Widget change
    'Previous Close Change          44(F044??)  Char    7    S   0   
    'HKFE Mapping for OATS
    'Field Name             Field ID    OATS Field ID
    'Security Code          P1          Ccode
    'Open Interest          P2          Field 39 Open Interest
    'Previous Close         P3          Field 7 Previous Close
    'Year                   P4          Field 2 Year
    'Month                  P5          Field 3 Month
    'Day                    P6          Field 4 Day
    'Poems Number(Not used) 7           Field 18 Poems
    'Contract Type          P8          Sub-State Field 9 Type = '4'
    'Contract Name          P9          Field 5 Contract Name
    'Decimal Place          P10         Sub-State Field 7 Dec
    'Last                   P11         Field 8 Last
    'Open                   P12         Sub-State Field 7 Open
    'High                   P13         Sub-State Field 7 High
    'Low                    P14         Sub-State Field 7 Low
    'Settlement Price / Nin P15         Field 40 Settlement Price / Nominal
    'Last Vol               P16         Sub-State Field 7 Last Volume
    'Turnover               P17         Field 34 Turnover

    'Price                  P401        Sub-State Field 4
    'Qty                    P171        Sub-State Field 7
    'Pre Change             P40("40"???)Sub-State Field 7 Change115
    'Change Qty             P38         Sub-State Field 39 Open Interest Sum
    'ChiInfo                43(F043??)  Sub-State Field 43 ChiInfo

    Public Const FID_HKFE_Code As String = "P1"
    ''' <summary>
    ''' HKFE ids P1 to P17 reuse the strings of the security feed ids P1 to P15 above. A handler
    ''' must know which feed it is reading before matching on them.
    ''' </summary>
    Public Const FID_HKFE_Open_Inrst As String = "P2"
    Public Const FID_HKFE_PrevClose As String = "P3"
    Public Const FID_HKFE_Year As String = "P4"
    Public Const FID_HKFE_Month As String = "P5"
    Public Const FID_HKFE_Day As String = "P6"
    ''' <summary>
    ''' Poems uses the F-prefixed form "F007", not P7, which in the security feed is the percentage
    ''' change.
    ''' </summary>
    Public Const FID_HKFE_Poems As String = "F007"
    Public Const FID_HKFE_ContractType As String = "P8"
    Public Const FID_HKFE_ContractName As String = "P9"
    Public Const FID_HKFE_Dec As String = "P10"
    Public Const FID_HKFE_Last As String = "P11"
    Public Const FID_HKFE_Open As String = "P12"
    Public Const FID_HKFE_High As String = "P13"
    ''' <summary>
    ''' Two Low ids exist: this "F014" and FID_HKFE_Low "P14" further down. Only the P14 form
    ''' follows the other HKFE price ids, and the two strings never equal each other.
    ''' </summary>
    Public Const FID_HKFE_Low_NoUse As String = "F014"
    Public Const FID_HKFE_SettlePrice As String = "P15"
    Public Const FID_HKFE_LastVol As String = "P16"
    Public Const FID_HKFE_Turnover As String = "P17"

    ''' <summary>
    ''' Bid levels 1–5 are P400–P404 and ask levels P410–P414, ten apart. Bid level n is "P" &amp;
    ''' (399 + n), and ask level 3 is P412.
    ''' </summary>
    Public Const FID_HKFE_Bid_P_1 As String = "P400"
    Public Const FID_HKFE_Bid_P_2 As String = "P401"
    Public Const FID_HKFE_Bid_P_3 As String = "P402"
    Public Const FID_HKFE_Bid_P_4 As String = "P403"
    Public Const FID_HKFE_Bid_P_5 As String = "P404"
    Public Const FID_HKFE_Ask_P_1 As String = "P410"
    Public Const FID_HKFE_Ask_P_2 As String = "P411"
    Public Const FID_HKFE_Ask_P_3 As String = "P412"
    Public Const FID_HKFE_Ask_P_4 As String = "P413"
    Public Const FID_HKFE_Ask_P_5 As String = "P414"

    ''' <summary>
    ''' Quantities repeat that layout from 170. Bid level n is "P" &amp; (169 + n) and ask level n
    ''' is "P" &amp; (179 + n), e.g. ask level 3 = P182.
    ''' </summary>
    Public Const FID_HKFE_Bid_Q_1 As String = "P170"
    Public Const FID_HKFE_Bid_Q_2 As String = "P171"
    Public Const FID_HKFE_Bid_Q_3 As String = "P172"
    Public Const FID_HKFE_Bid_Q_4 As String = "P173"
    Public Const FID_HKFE_Bid_Q_5 As String = "P174"
    Public Const FID_HKFE_Ask_Q_1 As String = "P180"
    Public Const FID_HKFE_Ask_Q_2 As String = "P181"
    Public Const FID_HKFE_Ask_Q_3 As String = "P182"
    Public Const FID_HKFE_Ask_Q_4 As String = "P183"
    Public Const FID_HKFE_Ask_Q_5 As String = "P184"

    ''' <summary>
    ''' These are F-prefixed, so they never equal P38, P39 or P40, which in the security feed fall
    ''' inside the bid order and ask order blocks.
    ''' </summary>
    Public Const FID_HKFE_Open_Bal As String = "F038" 'Open Interest Balance
    ''' <summary>
    ''' This is distinct from FID_HKFE_PrevClose (P3). Both name a previous close but are different
    ''' ids.
    ''' </summary>
    Public Const FID_HKFE_Pre_Close_2 As String = "F039" 'Previous Close
    Public Const FID_HKFE_Change As String = "F040"

    Public Const FID_HKFE_Low As String = "P14"
    Public Const FID_HKFE_Type As String = "P42"
    Public Const FID_HKFE_ChiType As String = "F043"

    Public Const FID_HKFE_Pre_Change As String = "F044" 'for Prev Close Change
    ''' <summary>
    ''' Differs from FID_FEEDER_TIME "201" only by the P prefix.
    ''' </summary>
    Public Const FID_HKFE_Time As String = "P201" 'for Message Time (Revised 2.7)

    ''' <summary>
    ''' The fields subscribed for an option contract: those clsContract.updateField stores.
    ''' </summary>
    Public FuturesListFids() As String = {FID_HKFE_Open_Inrst, FID_HKFE_Year, FID_HKFE_Month, FID_HKFE_Day, FID_HKFE_Last, FID_HKFE_Open,
        FID_HKFE_High, FID_HKFE_Low, FID_HKFE_LastVol, FID_HKFE_Turnover,
        FID_HKFE_Bid_P_1, FID_HKFE_Bid_P_2, FID_HKFE_Bid_P_3, FID_HKFE_Bid_P_4, FID_HKFE_Bid_P_5,
        FID_HKFE_Ask_P_1, FID_HKFE_Ask_P_2, FID_HKFE_Ask_P_3, FID_HKFE_Ask_P_4, FID_HKFE_Ask_P_5,
        FID_HKFE_Bid_Q_1, FID_HKFE_Bid_Q_2, FID_HKFE_Bid_Q_3, FID_HKFE_Bid_Q_4, FID_HKFE_Bid_Q_5,
        FID_HKFE_Ask_Q_1, FID_HKFE_Ask_Q_2, FID_HKFE_Ask_Q_3, FID_HKFE_Ask_Q_4, FID_HKFE_Ask_Q_5}

    ''' <summary>
    ''' The fields subscribed for a stock: those clsStock.updateField stores.
    ''' </summary>
    Public StockFids() As String = {FID_NOMI_PRICE, FID_PREV_CLOSE, FID_OPEN_PRICE, FID_DAY_HIGH, FID_DAY_LOW, FID_TURNOVER,
        FID_LOT_SIZE, FID_BID_PRICE, FID_ASK_PRICE}
End Module
