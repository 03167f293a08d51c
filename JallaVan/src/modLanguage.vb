''' <summary>
''' This module holds the one in-memory table of screen labels and prompts, indexed by number and
''' filled for the language chosen at start-up.
''' </summary>
Module modLanguage


    ''' <summary>
    ''' This is the shared table that every screen reads by index. Entries are plain public array
    ''' elements, so any code can overwrite one, and the change is seen everywhere until
    ''' initLanguage runs again.
    ''' </summary>
    Public langString() As String
    ''' <summary>
    ''' These three values select a Case branch in initLanguage. They are language selectors, not
    ''' positions in langString.
    ''' </summary>
    Public Const ENGLISH As Integer = 0
    ''' <summary>
    ''' The trailing "= " leaves room for a number written right after it. For example, with a limit
    ''' of 50 the text reads "Quantity must not be greater than Max Default Quantity = 50".
    ''' </summary>
    Public Const TRAD_CHI As Integer = 1
    ''' <summary>
    ''' SIMP_CHI is the last of the three selectors. Adding a language means adding a constant and a
    ''' Case block of its own in initLanguage. The 900-slot size set by ReDim does not depend on how
    ''' many languages exist, so it only has to grow if a new label index goes past 899.
    ''' </summary>
    Public Const SIMP_CHI As Integer = 2

    Private languageFile As String
    ''' <summary>
    ''' Entries 15 and 16 are two halves of one prompt, with a value placed between them. For
    ''' example, 15 &amp; "5%" &amp; 16 gives "Order Price Deviated from Current Market Price for 5%
    ''' ! Continue ?". The leading space in 16 is what separates it from the value.
    ''' </summary>
    Private isLanguageFileLoaded As Boolean = False

    ''' <summary>
    ''' Fills langString with the label and prompt table for one language, picked by the ENGLISH,
    ''' TRAD_CHI or SIMP_CHI constant. It must run before any code indexes langString. Until the
    ''' first call the array is Nothing, and indexing it throws a NullReferenceException. Each call
    ''' rebuilds the table from scratch, so calling it again switches the whole table to another
    ''' language.
    ''' </summary>
    Public Sub initLanguage(ByVal lang As Integer)

        ' ReDim without Preserve builds a new 900-slot array, indices 0 to 899, and drops whatever
        ' an earlier call loaded. After a switch of language, a slot that only the old language
        ' filled reads as Nothing. Code that kept a reference to the old array still sees the old
        ' text. The highest index any branch assigns is 856, so 857 to 899 start as Nothing in
        ' every language.
        ReDim langString(899)

        ' There is no Case Else. A lang value other than 0, 1 or 2 raises no error and leaves
        ' every one of the 900 slots as Nothing.
        Select Case lang
            ' Besides 200 to 219, the English block leaves other slots unset: 400, 448, 450, 453,
            ' 463, 464, 473, 474, 488, 600 to 667, 726 to 729, 757 to 759, 785, 788 to 790, 800,
            ' 803 to 805, 814, 815, 825, 826, 831 to 839 and 845 to 849. Most of these gaps are
            ' unset in both Chinese blocks as well. A screen that reads one of the shared gaps
            ' gets Nothing whichever language is loaded.
            Case ENGLISH
                ' Index 0 holds the title text in all three branches. It is the first slot and is
                ' filled like any other. After a call with a known selector, reading index 0
                ' returns this text rather than Nothing.
                langString(0) = "Advanced Trading System (HSI)"
                ' Entries 1 to 5 carry contact numbers as literal text, and each language branch
                ' holds its own copy. Updating a number means editing it in all three branches.
                langString(1) = "Invalid Login Name or Password for 3 times, FATS login account suspended, please contact FATS Hotline at 5550 0101 (daytime) or 5550 0102 (evening)."
                langString(2) = "FATS double login not allowed, please contact FATS Hotline at at 5550 0101 (daytime) or 5550 0102 (evening)."
                ' The single quotes around Caps Lock are ordinary characters inside the
                ' double-quoted literal.
                langString(3) = "Invalid Login Name or Password, please check whether 'Caps Lock' is on, if so, hit 'Caps Lock' key before trying again."
                langString(4) = "Unable to Connect to Server, please contact FATS Hotline at 5550 0101."
                langString(5) = "Problem connecting Server, please contact FATS Hotline at 5550 0101."
                ' Entries 6 to 18 are the order-entry checks, in field order: contract (6, 7),
                ' price (8, 9), quantity (10 to 12), account (13, 14), the two-part deviation
                ' prompt (15, 16), the text "Enter Order" at 17, and a general input error at 18.
                ' The contract, price and account checks each pair a missing-input message with an
                ' invalid-value message. Quantity has a third message, for the upper limit.
                langString(6) = "Please Input Contract ID !"
                langString(7) = "Contract ID does not exist !"
                langString(8) = "Please Input Price !"
                langString(9) = "Price must > 0 !"
                langString(10) = "Please Input Quantity !"
                langString(11) = "Quantity must not be greater than Max Default Quantity = "
                langString(12) = "Quantity must > 0 !"
                langString(13) = "Please Input Account !"
                langString(14) = "Account Not Exist or Suspended !"
                langString(15) = "Order Price Deviated from Current Market Price for "
                langString(16) = " ! Continue ?"
                langString(17) = "Enter Order"
                langString(18) = "Error on Input Values !"
                ' CALL and PUT sit at 19 and 20, just before the month names. Longer forms appear
                ' at 393/394 ("Call Option", "Put Option") and 536/537 ("Call Options", "Put
                ' Options"). Each form is its own slot, so the short and long texts can be
                ' reworded separately.
                langString(19) = "CALL"
                langString(20) = "PUT"
                ' The twelve month names fill 21 to 32 in calendar order, so month n is at index
                ' 20 + n. For example, March (3) is at 23 and December (12) at 32. A month number
                ' outside 1 to 12 raises no error if it stays inside 0 to 899. Month 0 lands on 20
                ' (PUT) and month 13 lands on 33 (FUTURES), so an index computed this way returns
                ' the wrong word instead of failing.
                langString(21) = "JAN"
                langString(22) = "FEB"
                langString(23) = "MAR"
                langString(24) = "APR"
                langString(25) = "MAY"
                langString(26) = "JUN"
                langString(27) = "JUL"
                langString(28) = "AUG"
                langString(29) = "SEP"
                langString(30) = "OCT"
                langString(31) = "NOV"
                langString(32) = "DEC"
                langString(33) = "FUTURES"
                langString(34) = "Contract NOT Tradable, please input again !"
                langString(35) = "Condition Contract ID not exist !"
                langString(36) = "Please Input Condition Price !"
                langString(37) = "Condition Price must > 0 !"
                langString(38) = "Please Input Order Contract ID !"
                langString(39) = "Are you sure ?"
                langString(40) = "Remove Line "
                langString(41) = "Change Account of Average Price"
                langString(42) = "Hide"
                langString(43) = "Show"
                ' BUY and SELL at 44 and 45 repeat at 274/275 and 489/490. The title-case "Buy"
                ' and "Sell" sit at 245/246 and 743/744. In each of these pairs the buy word has
                ' the lower index. A new pair should follow the same order so that any code
                ' relying on the order keeps working.
                langString(44) = "BUY"
                langString(45) = "SELL"
                langString(46) = "M"
                langString(47) = "Reduced Order Failed !"
                ' The value ends in ": " so that a login name can follow: 48 & "trader1" gives
                ' "Done Orders. User: trader1". The Chinese forms end in ": " as well, so the same
                ' concatenation spaces correctly in every language.
                langString(48) = "Done Orders. User: "
                langString(49) = "Orders will be printed by the default printer."
                langString(50) = "Error encountered during print orders !"
                langString(51) = "Quote Request"
                langString(52) = "Account List Changed Successfully !"
                ' Entries 53 and 54 concern the Default Quantity setting, labelled at 337, against
                ' the maximum labelled at 338; 59 adds that the value must be an Integer. By their
                ' wording, 5 with a maximum of 10 meets all three. 0, 10 and 2.5 each fall under
                ' one of the messages. Changing the rule means rewording these entries in all
                ' three branches.
                langString(53) = "Default Quantity must > 0 !"
                langString(54) = "Default Quantity must < Max Default Quantity !"
                ' The markup range is typed in as text in three places: 55 says below 100, 72 says
                ' at least 0, and the label at 339 shows "(0 - 100)". Each is a separate literal
                ' in each branch. Changing the range therefore means editing three entries in each
                ' of three languages, nine assignments in all.
                langString(55) = "Markup must be smaller than 100 !"
                langString(56) = "Deviation Warning Value must be greater than 0 !"
                langString(57) = "User Settings Changed Successfully !"
                langString(58) = "Set Enter Order Settings"
                langString(59) = "Default Qty must be an Integer !"
                langString(60) = "Markup must be a Number !"
                langString(61) = "Deviation Warning Value must be a Number !"
                langString(62) = "Add Stop Limit"
                ' Prompts 63 to 65 end in a question, so each one reads as a yes/no choice. 64 and
                ' 65 spell out the operators >= and <= as plain characters, and the Chinese
                ' branches keep those operators unchanged. A search for ">=" therefore finds the
                ' same slot in every language.
                langString(63) = "Condition Contract is different from Order Contract.  Are you Sure?"
                langString(64) = "Buy Stop should use >=. Are you Sure ?"
                langString(65) = "Sell Stop should use <=. Are you Sure ?"
                langString(66) = "Order Contract ID not exist !"
                langString(67) = "Please Input Order Price !"
                langString(68) = "Order Price must > 0 !"
                ' "( Advanced )" and "( Basic )" at 69 and 73 include the parentheses and inner
                ' spaces, so they can follow another label as a suffix. The bare words are at 322
                ' and 321. Each form is a separate slot, so editing one does not change the other.
                langString(69) = "( Advanced )"
                langString(70) = "Please Input Response Time !"
                ' The 30-second ceiling is written into the message in each branch, not read from
                ' a setting or variable. A different limit needs this text changed in all three
                ' languages, as well as wherever the limit itself is applied.
                langString(71) = "Response Time must <= 30 seconds!"
                langString(72) = "Markup must >= 0 !"
                langString(73) = "( Basic )"
                langString(74) = "Enter Stored Order"
                ' BID, ASK and LAST at 75 to 77 are the full words. 231 and 700 shorten the same
                ' three to "B / A / L", while 329 uses "B/ A /L" with different spacing. These
                ' abbreviations read alike but are not equal strings, so matching one against
                ' another by text fails.
                langString(75) = "BID"
                langString(76) = "ASK"
                langString(77) = "LAST"
                langString(78) = "Buy Stop"
                langString(79) = "Sell Stop"
                langString(80) = "Error encountered during program load. Program will be shut down immediately!"
                langString(81) = "Default"
                ' Entries 82 and 83 differ only by a trailing space in English, while the Chinese
                ' texts are identical. A comparison against the English value must keep that
                ' space.
                langString(82) = "User Defined "
                langString(83) = "User Defined"
                ' Eight status words fill 84 to 91 in a fixed order, from Received to Unknown.
                ' Each slot is set by an explicit number, so there is no room to insert a new
                ' status between two of them. A new status needs a free slot, such as one in 200
                ' to 219, in all three branches.
                langString(84) = "Received"
                langString(85) = "Approving"
                langString(86) = "Processing"
                langString(87) = "Outstanding"
                ' The same text is stored at several indices, for example B1 at 111 and 261, and
                ' A1 at 112 and 262. Editing one slot leaves the others unchanged, so a wording
                ' change must be made at each index that carries it.
                langString(88) = "Rejected"
                langString(89) = "Withdrawn"
                langString(90) = "Done"
                langString(91) = "Unknown"
                ' Entries 115 to 118 form one message when the contract, price and quantity are
                ' placed after 115, 116 and 117. For example: "You have a stop limit order
                ' triggered.   Contract: HSI  price: 100  Qty: 2   Press 'OK' ...". The leading
                ' spaces in 116 to 118 are the only separators.
                langString(92) = "Approve Order FAILED !"
                ' 92 and 93 report a failed approval and a failed rejection. The Approve and
                ' Reject words are at 593 and 594, and "Order Approval" is at 572. The failure
                ' messages share no text with those labels, so rewording one group leaves the
                ' other as it was.
                langString(93) = "Reject Order FAILED !"
                ' Prompts 94 to 100 belong to the password change. 94, 95 and 97 ask for a missing
                ' field, 96 gives the length rule, 100 reports a mismatch, and 98 and 99 report
                ' the outcome. The field labels for the same form are at 482 to 487.
                langString(94) = "Please input Login Name !"
                langString(95) = "Please input Old Password !"
                ' The minimum of six characters is stated in the text of each branch, not taken
                ' from a variable.
                langString(96) = "Password must contains at least 6 characters !"
                ' The string opens a parenthesis that it does not close; the closing ")" is not
                ' part of this entry.
                langString(97) = "Please input Confirm New Password !"
                langString(98) = "Password Changed Successfully !"
                langString(99) = "Change Password FAILED !"
                langString(100) = "New Password and Password Confirmation Does Not Match !"
                langString(101) = "Order State Changed ! Action Cancelled !"
                langString(102) = "Amend Order Failed !"
                langString(103) = "New Quantity must NOT be larger then Original Quantity !"
                ' The limit of 10 is fixed in the message text in all three languages.
                langString(104) = "Maximum User Defined is 10 !"
                ' Active and Suspended at 105 and 106 are single status words. The sentences 14
                ' and 734 also mention a suspended account, but they are separate literals, so the
                ' word in 106 and the wording in those messages can differ.
                langString(105) = "Active"
                langString(106) = "Suspended"
                langString(107) = "Order Input FAILED !"
                langString(108) = "Print Orders"
                langString(109) = "Your Network Connection is Unstable ! Please check the network connection and RESTART Program !"
                langString(110) = "Connection Error"
                ' The apostrophe sits inside a string literal, so VB does not read it as the start
                ' of a comment.
                langString(111) = "B1"
                langString(112) = "A1"
                ' English 113 and 114 are 111 and 112 with " - M" appended. The Chinese branches
                ' instead put " -M", without the inner space, after the bare side word. The
                ' English and Chinese forms therefore differ in spacing as well as in wording.
                langString(113) = "B1 - M"
                langString(114) = "A1 - M"
                langString(115) = "You have a stop limit order triggered.   Contract: "
                langString(116) = "  price: "
                langString(117) = "  Qty: "
                langString(118) = "   Press 'OK' to place it or press 'Cancel' to cancel it."
                langString(119) = "Stop Limit Warning"
                langString(120) = "  ( User : "
                ' "Remove All" here has longer siblings at 531 and 821, "<<< Remove All". There
                ' the arrows are part of the stored text, so trimming or comparing those values
                ' must keep the three "<" characters.
                langString(121) = "Remove All"

                langString(122) = "Enabled"
                langString(123) = "Disabled"
                ' The 20 percent figure is literal text, repeated in each language branch. A
                ' change to the figure has to be made in all three places.
                langString(124) = "The input price differs from last price for 20%. Continue ?"
                ' Y and N at 125 and 126 are one-letter forms of Yes and No at 152 and 153. In
                ' both Chinese branches 125 and 152 hold the same text, as do 126 and 153. Only in
                ' English do the short and long forms differ in length.
                langString(125) = "Y"
                langString(126) = "N"
                langString(127) = "You can only delete the Stop Limit of OCO !"
                langString(128) = "Moving Average"
                langString(129) = "Please input an positive integer !"
                langString(130) = "Indicator"
                langString(131) = "Chart Style"
                langString(132) = "Delta"
                langString(133) = "Im. Vol"
                langString(134) = "T'over"
                ' "nil" is shown as it stands in English, while the Chinese branches use a word
                ' for "none".
                langString(135) = "Last"
                ' The leading spaces join these to a number of minutes written before them. For
                ' example, "5" & 160 & "10" & 162 gives "5 Minutes MA Up cross 10 Minutes MA".
                langString(136) = "Underlying price not ready !"
                langString(137) = "Price"
                langString(138) = "Risk Analysis"

                ' Entries 139 to 141 are a download action and its two outcomes, 140 for success
                ' and 141 for failure. 256 is the shorter "D/L New Version" form of 139 and is a
                ' slot of its own.
                langString(139) = "Download New Version"
                langString(140) = "Download Finished !"
                langString(141) = "Download Failed !"

                langString(142) = "FUTURES"
                ' 143 and 144 carry the abbreviations MA and Vol in parentheses. The Chinese
                ' branches keep the same Latin abbreviations, as they do in 160 to 162. A text
                ' search for MA or Vol therefore finds these entries in every language.
                langString(143) = "Moving Average (MA)"
                langString(144) = "Volume (Vol)"
                langString(145) = "Contract"
                langString(146) = "Condition"
                langString(147) = "Order"
                langString(148) = "Place Order"
                langString(149) = "Notification"
                ' Entries 176 and 177 wrap one threshold value. For example, 176 & "20" & 177
                ' gives "Stochastic BUY Signal : %K below 20 AND %K Up Cross %D". Entries 178 and
                ' 179 follow the same pattern for the sell signal.
                langString(150) = "Disable After Trigger"
                langString(151) = "Sound"
                langString(152) = "Yes"
                langString(153) = "No"
                langString(154) = "Place Order (Confirmation Required)"
                langString(155) = "Up"
                langString(156) = "Down"
                ' These two share an English text but not a Chinese one: 157 and 158 use different
                ' Chinese words than 122 and 123. They cannot stand in for one another without
                ' changing the Chinese screens.
                langString(157) = "Enabled"
                langString(158) = "Disabled"
                ' 184 and 185 are the paired labels for a limit order and an auction order. Entry
                ' 273 is the longer form of the auction label.
                langString(159) = "nil"
                langString(160) = " Minutes MA Up cross "
                langString(161) = " Minutes MA Down cross "
                langString(162) = " Minutes MA"
                ' "  AND  " and "  OR  " carry two spaces on each side so that they can join two
                ' rule texts: "A" & 163 & "B" gives "A  AND  B". The bare words at 169 and 170
                ' have no padding, so the two forms are not interchangeable when joining.
                langString(163) = "  AND  "
                ' The trailing space lets a threshold follow directly: 164 & "1000" gives "Volume
                ' up cross 1000". 165 works the same way for the downward case. The Chinese forms
                ' keep the trailing space too.
                langString(164) = "Volume up cross "
                langString(165) = "Volume down cross "
                ' 166 and 167 end in " : " so that a program name can follow. For example, 167 &
                ' "MA1" gives "Delete Program Trading Order : MA1".
                langString(166) = "Duplicate Program Trading Order : "
                langString(167) = "Delete Program Trading Order : "
                langString(168) = "  OR  "
                langString(169) = "AND"
                langString(170) = "OR"
                langString(171) = "Comment"
                langString(172) = "This contract is not valid for indicator !"
                langString(173) = "Please select at least one rule !"
                langString(174) = "Program Trading"

                langString(175) = "Stochastic"
                langString(176) = "Stochastic BUY Signal : %K below "
                langString(177) = " AND %K Up Cross %D"
                langString(178) = "Stochastic SELL Signal : %K above "
                langString(179) = " AND %K Down Cross %D"

                langString(180) = "Hang Seng Index"
                langString(181) = "H-Shares Index"

                ' 182 and 186 both require a price of 0, but only 182 names the order type. 183
                ' and 735 are the two refusals for that order type, and 735 applies to foreign
                ' futures.
                langString(182) = "Price must = 0 for Auction Order !"
                langString(183) = "This Contract is not allowed for Auction Order !"

                langString(184) = "Limit"
                langString(185) = "AO"
                langString(186) = "Price must = 0 !"

                langString(187) = "Account"
                langString(188) = "You are going to place a duplicated order ! For enquiry, please call 5550 0101."

                langString(189) = "Quantity"
                ' The trailing spaces are part of the value; 190 ends in two spaces and 418 in
                ' three. Trimming either one changes how the text lines up with what follows it.
                langString(190) = "Count  "

                langString(191) = "Are you sure to Close the program ?"

                langString(192) = "Function Keys Set Successfully !"
                langString(193) = "You are going to place an order same as the following cancelled order ! For enquiry, please call 5550 0101."

                langString(194) = "Ref. no."
                langString(195) = "Order Time"
                ' "P / L" stays Latin at 196 in the Chinese branches as well, but at 309 both
                ' Chinese branches use a Chinese word. The same English text therefore maps to one
                ' Latin and one Chinese label depending on the slot.
                langString(196) = "P / L"
                langString(197) = "Pf. Delta"
                langString(198) = "Delta"
                langString(199) = "Order Recover Finished"


                ' Indices 200 to 219 are never assigned in any of the three languages and always
                ' read as Nothing.
                langString(220) = "Agreement"
                langString(221) = "I Agree"
                langString(222) = "I Don't Agree"

                langString(223) = "Close"

                ' Entries 224 to 238 are alert labels. Condition, Contract, Compare, Limit Price
                ' and A/C each appear at more than one index in this range; for example, Limit
                ' Price is at 225 and 233, and A/C at 226 and 235. A label on one form can be
                ' reworded without touching the other, but a shared wording change must be made at
                ' each index.
                langString(224) = "Alert Notification"
                langString(225) = "Limit Price"
                langString(226) = "A/C"
                langString(227) = "Telephone"

                langString(228) = "Change Alert"
                langString(229) = "Condition"
                langString(230) = "Contract"
                langString(231) = "B / A / L"
                langString(232) = "Compare"
                langString(233) = "Limit Price"

                langString(234) = "Order"
                langString(235) = "A/C"

                langString(236) = "Amend"
                langString(237) = "Remove"
                langString(238) = "Close"

                ' "ID:" ends in a colon with no space, unlike 475 to 477, which end in ": ". Text
                ' placed directly after it touches the colon, so a caller must add its own
                ' separator.
                langString(239) = "ID:"
                langString(240) = "S"
                'Market Data
                langString(241) = "Display"
                langString(242) = "Open"
                langString(243) = "High"
                langString(244) = "Low"
                langString(245) = "Buy"
                langString(246) = "Sell"
                langString(247) = "Last"
                langString(248) = "Weight"
                langString(249) = "Average Price"
                langString(250) = "T'over"
                langString(251) = "Pre Clse"
                langString(252) = "Last"
                langString(253) = "Volume"
                langString(254) = "Turnover"

                langString(255) = "Quote Request"
                langString(256) = "D/L New Version"

                ' The depth labels run from bid level 5 down to level 1, then ask level 1 up to
                ' level 5. Bid level n is at 262 - n and ask level n is at 261 + n. For example,
                ' B3 is at 259 and A3 is at 264.
                langString(257) = "B5"
                langString(258) = "B4"
                langString(259) = "B3"
                langString(260) = "B2"
                langString(261) = "B1"
                langString(262) = "A1"
                langString(263) = "A2"
                langString(264) = "A3"
                langString(265) = "A4"
                langString(266) = "A5"

                ' This block stores CONTRACT, PRICE and QUANTITY in upper case. Mixed-case forms
                ' sit at 145, 137 and 189. Case is part of the stored value, so an ordinal
                ' comparison between the two forms is False.
                langString(267) = "Enter Order"
                langString(268) = "CONTRACT"
                langString(269) = "PRICE"
                langString(270) = "QUANTITY"
                langString(271) = "A/C"
                langString(272) = "Markup By"
                langString(273) = "Auction Order(AO)"
                langString(274) = "BUY"
                langString(275) = "SELL"

                langString(276) = "Recover Order"

                ' News
                langString(277) = "Data, P/L"

                ' Alert
                langString(278) = "Stop Limit"
                langString(279) = "Alert + SO"


                langString(280) = "Chat"

                ' Option
                langString(281) = "Settings"
                langString(282) = "Message"
                langString(283) = "F. Keys"
                langString(284) = "Chart"
                langString(285) = "Option"

                'News
                langString(286) = "News"

                'Foreign Futures
                langString(287) = "Foreign Futures"

                'Market Data
                langString(288) = "Market Data"
                langString(289) = "Default"
                langString(290) = "Set User Defined"
                langString(291) = "Show Default"
                langString(292) = "Show User Defined"

                langString(293) = "Contract"
                langString(294) = "Chg."
                langString(295) = "Pre/ Dis"

                langString(296) = "Bid"
                langString(297) = "Ask"

                langString(298) = "Open Interest"
                langString(299) = "Average Price"
                langString(300) = "A/C"
                langString(301) = "Show Day Trade Only"

                'Foward Position
                langString(302) = "Contract"
                langString(303) = "Bid"
                langString(304) = "Ask"

                langString(305) = "Net"
                langString(306) = "Bought"
                langString(307) = "Sold"

                langString(308) = "Net Price"
                langString(309) = "P / L"

                'Position Report
                langString(310) = "Indicative Equity"
                ' The figures at 311 to 318 repeat at 584 to 591, each 273 slots higher; for
                ' example, Balance is at 313 and 586. The first entry of each group differs: 310
                ' is "Indicative Equity" and 583 is "Equity". A wording change has to be made in
                ' both groups.
                langString(311) = "Cheque"
                langString(312) = "Cash TRF"
                langString(313) = "Balance"
                langString(314) = "FPL"
                langString(315) = "Equity"
                langString(316) = "Allowance"
                langString(317) = "DT Factor"
                langString(318) = "Margin"

                'Stop Limit
                langString(319) = "Stop Limit"
                langString(320) = "Warning: If the system is closed, Stop Limit Orders will not be executed."
                langString(321) = "Basic"
                langString(322) = "Advanced"

                langString(323) = "Condition"
                langString(324) = "Target Price"
                langString(325) = "Stop Type"
                langString(326) = "Response Time"

                langString(327) = "Add"
                langString(328) = "Condition"
                langString(329) = "B/ A /L"
                langString(330) = "Compare"
                langString(331) = "Buy / Sell"
                langString(332) = "Condition"
                langString(333) = "Amend"
                langString(334) = "Condition"
                langString(335) = "Remove"

                'Enter Order Setting
                langString(336) = "User Settings"
                ' 337 and 338 label the two quantity settings that 53, 54 and 11 refer to. The
                ' message at 11 uses the exact wording of 338, "Max Default Quantity", so renaming
                ' the label without the message would make the two disagree.
                langString(337) = "Default Quantity"
                langString(338) = "Max Default Quantity"
                langString(339) = "Markup (0 - 100)"
                langString(340) = "Popup for Done Order"
                langString(341) = "Sound Mode"
                ' 342 and 841 are sibling labels that differ in English only by the letter in
                ' parentheses, (F) and (S). The deviation messages 56, 61 and 840 use a related
                ' name, "Deviation Warning Value", that is not taken from either label.
                langString(342) = "Prompt Warning if Input Price (F)"
                langString(343) = "Skip Duplicate Order Confirmation"
                langString(344) = "Skip Input Order Confirmation"
                langString(345) = "Set"

                'Month Code Settings
                langString(346) = "Month Code"

                'A/C List Settings
                langString(347) = "A/C List"
                langString(348) = "A/C"
                langString(349) = "Telephone"

                langString(350) = "Set"

                langString(351) = "Message from Service Provider"
                langString(352) = "Agreement"

                'Help
                langString(353) = "Special Function Keys"

                ' Function Key Settings
                langString(354) = "Function Key Settings"
                ' Only F1, F2, F5 and F6 have labels; no slots are set for F3 or F4.
                langString(355) = "Function Key - F1"
                langString(356) = "Function Key - F2"
                langString(357) = "Function Key - F5"
                langString(358) = "Function Key - F6"

                langString(359) = "Set Function Key"

                ' OCO appears in three lengths: "Automatic OCO Order" at 360, "OCO Order" at 361
                ' and "OCO" at 365. In both Chinese branches 361 and 365 hold the same text, so
                ' the short English form has no shorter Chinese counterpart.
                langString(360) = "Automatic OCO Order"
                langString(361) = "OCO Order"
                langString(362) = "Remove"
                langString(363) = "Order"
                langString(364) = "Compare"
                langString(365) = "OCO"
                langString(366) = "Contract"

                langString(367) = "Side"
                langString(368) = "Price Markup"
                langString(369) = "Qty"
                langString(370) = "Limit Price"
                langString(371) = "Stop Price"
                langString(372) = "Stop Lmt P"
                langString(373) = "Ref No"
                langString(374) = "Fill Qty"
                langString(375) = "Status"

                'option
                langString(376) = "Option"
                langString(377) = "Contract"
                langString(378) = "Month"
                langString(379) = "Year"


                langString(380) = "Show"
                langString(381) = "Calculate"

                ' option report
                langString(382) = "Contract"
                langString(383) = "Open"
                langString(384) = "High"
                langString(385) = "Low"
                langString(386) = "Bid"
                langString(387) = "Ask"
                langString(388) = "Last"
                langString(389) = "T'over"
                langString(390) = "Pre Cls"
                langString(391) = "Chg."
                langString(392) = "Pre/ Dis"

                ' option
                langString(393) = "Call Option"
                langString(394) = "Put Option"
                ' BQ and AQ appear at 395 and 398, with Bid and Ask between them. They appear
                ' again as bare pairs at 406/407, 425/426, 456/457 and 460/461, and each pair
                ' keeps BQ at the lower index.
                langString(395) = "BQ"
                langString(396) = "Bid"
                langString(397) = "Ask"
                langString(398) = "AQ"
                langString(399) = "Ex Price"

                'option order report
                ' Reason for putting new order according to seq value of state.
                langString(401) = "Outstanding"
                ' 401 to 403 form a separate list. In every branch 401 repeats the text of 87,
                ' while 402 and 403 have no exact twin elsewhere in the table.
                langString(402) = "Pending"
                langString(403) = "Need My Approval"

                langString(404) = "Contract"
                langString(405) = "Price"
                langString(406) = "BQ"
                langString(407) = "AQ"
                langString(408) = "Status"
                langString(409) = "A/C"
                langString(410) = "Inputer"
                langString(411) = "Time"
                langString(412) = "Order No"
                langString(413) = "Type"
                langString(414) = "Message"

                'future report
                langString(415) = "Cancel"
                langString(416) = "Show"
                langString(417) = "Done"
                langString(418) = "Count   "

                langString(419) = "My Order"
                langString(420) = "Done Only"
                langString(421) = "Print"

                'option Order Report
                langString(422) = "Contract"
                langString(423) = "E. Price"
                langString(424) = "O. Price"
                langString(425) = "BQ"
                langString(426) = "AQ"
                langString(427) = "Status"
                langString(428) = "A/C"
                langString(429) = "Inputer"
                langString(430) = "Wdrw By"
                langString(431) = "Order Time"
                langString(432) = "Executed Time"
                langString(433) = "Order No"
                langString(434) = "Reference No"
                langString(435) = "Type"
                langString(436) = "Message"

                ' Chart Components
                langString(437) = "Bars"
                langString(438) = "Candlesticks"
                langString(439) = "Moving Average"
                langString(440) = "Period"
                langString(441) = "Set"
                langString(442) = "Period"

                'Chart Toolbar
                langString(443) = "Draw Lines"
                langString(444) = "Clear Lines"
                langString(445) = "View All"
                langString(446) = "Zoom Out"
                langString(447) = "Zoom In"


                ' The three dots are ordinary characters in the literal. 276 ("Recover Order"),
                ' 798 ("Recover") and 199 ("Order Recover Finished") are the other recovery texts,
                ' each in its own slot.
                langString(449) = "Recovering Orders..."

                ' 450 and 453 are not assigned in any branch, and neither are 463, 464, 473 and
                ' 474. Unlike 400, 448 and 488, these gaps read as Nothing in every language.
                langString(451) = "Clear"
                langString(452) = "Click this button when you encounter slow program response, particularly when it is during fast market."


                ' In both Chinese branches 454, 279 and 224 share one text, while the English
                ' forms differ ("Alert", "Alert + SO", "Alert Notification"). Rewording one of
                ' these in Chinese does not follow automatically to the others.
                langString(454) = "Alert"

                langString(455) = "Stored Order"
                langString(456) = "BQ"
                langString(457) = "AQ"
                langString(458) = "Add and Save"

                ' 459 and 462 follow one pattern and differ only in the order type they name. Each
                ' is a separate literal in all three branches, so both need editing if the
                ' sentence pattern changes.
                langString(459) = "Same Stored Order is entered already !"

                langString(460) = "BQ"
                langString(461) = "AQ"

                langString(462) = "Same Limit Order is entered already !"

                ' Hide Positions and Show Positions at 465 and 466 are a pair with opposite
                ' wording, like Hide and Show at 42 and 43. Each wording has its own slot, so the
                ' caller must pick the slot that matches the state it wants to show.
                langString(465) = "Hide Positions"
                langString(466) = "Show Positions"
                langString(467) = "Market"
                langString(468) = "Code"
                langString(469) = "Name"
                langString(470) = "Mth"
                langString(471) = "Year"
                langString(472) = "Time"

                ' These labels end in ": " so that a status can follow directly. For example, 475
                ' & 478 gives "Server: Ready", and 476 & 479 gives "Price Feed: Not ready".
                langString(475) = "Server: "
                langString(476) = "Price Feed: "
                langString(477) = "Order Feed: "
                langString(478) = "Ready"
                langString(479) = "Not ready"

                langString(480) = "Supervisor can only login at company main office!"
                langString(481) = "You cannot input/ withdraw any orders when you login outside company area."

                langString(482) = "Change Password"

                langString(483) = "Login Name"
                langString(484) = "Old Password"
                langString(485) = "New Password"
                langString(486) = "Confirm New Password"
                langString(487) = "Confirm"

                'Foreign Futures Global Market Data
                langString(489) = "BUY"
                langString(490) = "SELL"

                'HotKey
                langString(491) = "Common Settings"
                langString(492) = "Contract"
                langString(493) = "Default Qty"
                langString(494) = "Account"
                langString(495) = "Set All Keys"

                ' The sell block 509 to 521 mirrors the buy block 496 to 508 exactly 13 slots
                ' higher. For example, the buy heading at 496 pairs with the sell heading at 509,
                ' and 508 pairs with 521. A new entry on one side needs its partner at the
                ' matching offset.
                langString(496) = "Buy OCO Order"
                langString(497) = "Function Key - F1"
                langString(498) = "Function Key - F2"
                ' The step numbers 1 to 4 are literal text at the start of 499, 501, 512 and 514.
                ' 507 and 520 refer back to them as "action 1 and 2" and "action 3 and 4", so
                ' renumbering a step means editing the step text and the back-reference together.
                langString(499) = "1. Market Buy Order"
                ' "Price =" here and at 513 has no trailing space, unlike 11, which ends in "= ".
                ' A value joined straight after it touches the equals sign, so any spacing has to
                ' come from the caller.
                langString(500) = "Price ="
                langString(501) = "2. If the above order done, then place a SELL OCO order"
                langString(502) = "SELL Limit Price = above order Done price"
                langString(503) = "SELL Stop Price = above order Done price"
                langString(504) = "Stop Limit Price = SELL Stop Price"
                langString(505) = "Automatic BUY OCO order"
                langString(506) = "IF"
                langString(507) = "THEN do action 1 and 2"
                langString(508) = "Add Automatic BUY OCO"


                langString(509) = "Sell OCO Order"
                langString(510) = "Function Key - F5"
                langString(511) = "Function Key - F6"
                langString(512) = "3. Market Sell Order"
                langString(513) = "Price ="
                langString(514) = "4. If the above order done, then place a BUY OCO order"
                langString(515) = "BUY Limit Price = above order Done price"
                langString(516) = "BUY Stop Price = above order Done price"
                langString(517) = "Stop Limit Price = BUY Stop Price"
                langString(518) = "Automatic SELL OCO order"
                langString(519) = "IF"
                langString(520) = "THEN do action 3 and 4"
                langString(521) = "Add Automatic SELL OCO"

                'Login Form
                langString(522) = "Login Name"
                langString(523) = "Password"
                langString(524) = "Change Password"
                langString(525) = "Login"

                'User Defined Market Data
                langString(526) = "Available"
                ' The foreign user-defined set repeats the buttons from 528 to 531 at 818 to 821,
                ' each 290 slots higher. For example, "< Remove" is at 529 and 819. The headings
                ' 527 and 816 are worded differently and do not follow that offset.
                langString(527) = "User Defined Market Data"
                langString(528) = "Add >"
                langString(529) = "< Remove"
                langString(530) = "Close"
                langString(531) = "<<< Remove All"
                langString(532) = "Code"
                langString(533) = "Month"
                langString(534) = "Year"

                ' Entries 535 to 539 repeat at 681 to 685, each 146 slots higher; for example,
                ' Show All is at 538 and 684. Both groups exist in every branch, so a wording
                ' change has to be made in both places and in all three languages.
                langString(535) = "Futures"
                langString(536) = "Call Options"
                langString(537) = "Put Options"
                langString(538) = "Show All"
                langString(539) = "Filter"
                langString(540) = "Call Option"
                langString(541) = "Put Option"

                'Message Form
                langString(542) = "Message"

                'Amend Order Form
                langString(543) = "OK"
                langString(544) = "Cancel Order"
                langString(545) = "Contract"
                langString(546) = "Price"
                langString(547) = "Order Type"
                langString(548) = "Buy / Sell"
                ' 549 and 550 are the two quantities that message 103 compares, and 103 uses both
                ' terms word for word. Renaming either label without 103 would leave the message
                ' naming a field that no longer exists on screen.
                langString(549) = "Original Quantity"
                langString(550) = "New Quantity"
                langString(551) = "Account"
                langString(552) = "Order Number"
                langString(553) = "Amend"
                langString(554) = "Withdraw"

                'Order Confirmation Form
                langString(555) = "Order Confirmation"
                langString(556) = "Contract"
                langString(557) = "Order Type"
                langString(558) = "Price"
                langString(559) = "Quantity"
                langString(560) = "A/C"
                langString(561) = "Name"
                langString(562) = "Margin"
                langString(563) = "Confirm"
                langString(564) = "Cancel"

                'Order Done Form
                langString(565) = "Order Done"
                langString(566) = "Contract"
                langString(567) = "Executed Price"
                langString(568) = "Quantity"
                langString(569) = "A/C"
                langString(570) = "Telephone"

                'Duplicate Order Warning Form
                langString(571) = "Duplicate Order Warning"

                'Order Approval Form
                langString(572) = "Order Approval"
                langString(573) = "Order"
                langString(574) = "Order Number"
                langString(575) = "Contract"
                langString(576) = "Buy / Sell"
                langString(577) = "Price"
                langString(578) = "Quantity"
                langString(579) = "Account"

                'Search Account Form
                langString(580) = "Code"
                langString(581) = "Name"
                langString(582) = "AE"

                'Account Information Form
                langString(583) = "Equity"
                langString(584) = "Cheque"
                langString(585) = "Cash TRF"
                langString(586) = "Balance"
                langString(587) = "FPL"
                langString(588) = "Equity"
                langString(589) = "Allowance"
                langString(590) = "DT Factor"
                ' This value ends in a space that 318 and 562 lack, so "Margin " and "Margin" are
                ' not equal strings. 592 and 786 build longer labels on the suffix "/w OS".
                langString(591) = "Margin "
                langString(592) = "Margin /w OS"

                'Approve Order Form
                langString(593) = "Approve"
                langString(594) = "Reject"
                langString(595) = "Cancel"

                'Print or Save To File Form
                langString(596) = "Print or Save To File"
                langString(597) = "Print"
                langString(598) = "Save to File"
                langString(599) = "Confirm"

                'Search Account Form
                langString(668) = "Search Account"
                langString(669) = "OK"
                langString(670) = "Cancel"
                ' "A/C (Local)" here and "A/C (Foreign)" at 736 name the two account kinds. The
                ' bare words Local and Foreign are at 768/769 and 827/828.
                langString(671) = "A/C (Local)"
                langString(672) = "Name"
                langString(673) = "AE Code"
                langString(674) = "Status"

                'Search Contract Form
                langString(675) = "Search Contract"
                langString(676) = "OK"
                langString(677) = "Cancel"
                langString(678) = "Code"
                langString(679) = "Month"
                langString(680) = "Year"
                langString(681) = "Futures"
                langString(682) = "Call Options"
                langString(683) = "Put Options"
                langString(684) = "Show All"
                langString(685) = "Filter"
                ' A doubled "" inside a VB string literal produces one quote character, so the
                ' text shows the word Cancel in quotes.
                langString(686) = "Please select one contract, or click ""Cancel"" Key"

                'Stop Limit Form
                langString(687) = "Stop Limit"
                langString(688) = "Stop Limit Notification"
                langString(689) = "Target Price"
                langString(690) = "A/C"
                langString(691) = "Telephone"
                ' 692 ends in a colon with no space, and 693 starts without a space. A countdown
                ' number placed between them needs its own spaces. In the Chinese branches 692 has
                ' no colon at all, so the join looks different by language.
                langString(692) = "Send Order Automatically in :"
                langString(693) = "Second(s)"
                langString(694) = "Contract"
                langString(695) = "Price"
                langString(696) = "Quantity"

                'Change Stop Limit Form
                langString(697) = "Change Stop Limit"
                langString(698) = "Condition"
                langString(699) = "Contract"
                langString(700) = "B / A / L"
                langString(701) = "Compare"
                langString(702) = "Target Price"
                langString(703) = "Order"
                langString(704) = "A/C"
                langString(705) = "Contract"
                langString(706) = "Price"
                langString(707) = "Quantity"
                langString(708) = "Buy / Sell"
                langString(709) = "Response Time"
                langString(710) = "Send"
                langString(711) = "Amend"
                langString(712) = "Remove"
                langString(713) = "Close"

                'Change Stored Order Form
                langString(714) = "Change Stored Order"
                langString(715) = "Order"
                langString(716) = "A/C"
                langString(717) = "Contract"
                langString(718) = "Price"
                langString(719) = "Quantity"
                langString(720) = "Buy / Sell"
                langString(721) = "Amemd"
                langString(722) = "Remove"
                langString(723) = "Close"

                'System Message Form
                langString(724) = "System Message"
                langString(725) = "Time"

                langString(730) = "System Message"
                langString(731) = "Time"

                langString(732) = "OK"

                ' Entries 733 and 734 wrap an account value. For example, 733 & "A123" & 734 gives
                ' "Account A123 is temporarily suspended.", with spacing supplied only by the two
                ' strings.
                langString(733) = "Account "
                langString(734) = " is temporarily suspended."

                langString(735) = "Cannot place AO orders for foreign futures contracts!"

                langString(736) = "A/C (Foreign)"
                ' 737 and 738 are a short and a long form. In both Chinese branches they hold
                ' identical text, so the English length difference does not carry over.
                langString(737) = "FF Positions"
                langString(738) = "Foreign Futures Positions"
                langString(739) = "Market"
                langString(740) = "Contract"
                langString(741) = "Month"
                langString(742) = "Year"
                langString(743) = "Buy"
                langString(744) = "Sell"
                langString(745) = "Net"
                langString(746) = "Buy Price"
                langString(747) = "Sell Price"
                langString(748) = "Net Price"
                langString(749) = "Currency"
                langString(750) = "Balance CF"
                langString(751) = "Unrealized P/L"
                langString(752) = "Equity"
                langString(753) = "Initial Margin"
                langString(754) = "Main. Margin"
                langString(755) = "Margin Express"

                langString(756) = "Contract Information"

                ' XXXXXX and [YYYYYY] are literal text in the string. All three language versions
                ' use the same tokens, and any code that swaps them for real values depends on the
                ' tokens matching exactly.
                langString(760) = "This account holder: XXXXXX, A/C: [YYYYYY] do not have any foreign futures account!"
                langString(761) = "L/F"
                langString(762) = "Pending With."

                langString(763) = "Default Market"
                langString(764) = "User Defined"
                langString(765) = "Show"
                langString(766) = "Set"


                ' 767 and 770 are the same refusal for two markets and differ only by the word
                ' foreign or local. That word is also what 769 and 768 hold on their own.
                langString(767) = "You are not allowed to trade foreign futures contracts."
                langString(768) = "Local"
                langString(769) = "Foreign"
                langString(770) = "You are not allowed to trade local futures contracts."

                ' XXXXX is literal text and appears unchanged in all three languages. Changing the
                ' token in one branch only would make that language differ from the others.
                langString(771) = "Price for contract XXXXX is 0 or not ready, are you sure?"
                ' String + String concatenates. Environment.NewLine is CR LF on Windows, so this
                ' message shows as three lines: the quoting notice, the order request, and the
                ' contact line.
                langString(772) = "This system only provide quoting for this futures product." + System.Environment.NewLine + "If you want to place a order," + System.Environment.NewLine + "please contact your account executive or dial our 24 hours hotline: 55500102"

                langString(773) = "Other Sys."
                langString(774) = "PATS/ P-Trader/ PDA users, please dial 5550 0102 for order placing."
                langString(775) = "To open Foreign Futures account, enjoy free quote and trading platform. For more detail, dial (852) 5550 0102"

                langString(776) = "Show Buy Sell Tendency Bars"
                langString(777) = "Enable mouse wheel"
                langString(778) = "Enable real time chart"
                langString(779) = "Record transaction ticks"
                langString(780) = "Nick"

                langString(781) = "Mouse click to display outstanding orders price"
                langString(782) = "Realtime update account position"

                langString(783) = "Display adjusted P/L for mini HSI futures/ option"
                langString(784) = "Pull All"
                ' 786 shares the "/w OS" suffix with 592. In both Chinese branches the two labels
                ' end with the same bracketed phrase, so they stay parallel in every language.
                langString(786) = "Margin Ratio /w OS"
                langString(787) = "Input By"
                ' The trailing space lets a count follow directly: 791 & "250" gives "Ticks: 250".
                ' The Chinese forms also end in ": ".
                langString(791) = "Ticks: "
                langString(792) = "Time"
                langString(793) = "Bid"
                langString(794) = "Ask"
                langString(795) = "Last"
                langString(796) = "Vol"
                langString(797) = "Export"
                langString(798) = "Recover"
                langString(799) = "Are you sure? This will slow down FATS.NET when it is near market close!"


                ' 801 and 802 differ only in the order leg they name. The rest of the sentence is
                ' repeated in full in each one, so a change to the shared wording needs both
                ' entries edited in all three branches.
                langString(801) = "Stop limit of OCO orders can only be removed but not amended!"
                langString(802) = "Profit taking of OCO orders can only be removed but not amended!"

                ' 806 and 807 differ in English by the word Level, but each Chinese branch stores
                ' the same text in both. A screen that shows both labels side by side reads two
                ' identical words in Chinese.
                langString(806) = "20 Price Depth"
                langString(807) = "20 Level Price Depth"

                langString(808) = "Choose contract"
                langString(809) = "Order Qty"
                langString(810) = "Contract Qty"
                langString(811) = "Bid Price"
                langString(812) = "Ask Price"
                langString(813) = "Contract quantities of the first 20-level price depth"

                langString(816) = "User Defined Foreign Futures Contract"
                langString(817) = "Available"
                langString(818) = "Add >"
                langString(819) = "< Remove"
                langString(820) = "Close"
                langString(821) = "<<< Remove All"

                langString(822) = "Market"
                langString(823) = "Show All"
                langString(824) = "Filter"

                langString(827) = "Local"
                langString(828) = "Foreign"

                langString(829) = "Market"
                langString(830) = "Stock"

                ' The 0 to 5% range is literal text in all three branches and must be edited in
                ' each one if the range changes.
                langString(840) = "Deviation Warning Value must between 0 to 5% !"
                langString(841) = "Prompt Warning if Input Price (S)"
                langString(842) = "New Window Dispaly"

                langString(843) = "Calc. HSI"
                langString(844) = "Calc. HHI"

                langString(850) = "Trade Record"

                langString(851) = "Contract"
                langString(852) = "LAST"
                langString(853) = "Bid"
                langString(854) = "Ask"

                langString(855) = "24 Hour Looping Price"

                ' 856 is the highest index assigned in any branch, which leaves 43 slots, 857 to
                ' 899, for new labels within the size set by ReDim.
                langString(856) = "AutoTrade Virtual Platform"

            ' The same index carries the same meaning in every branch, so a new label needs an
            ' assignment in all three Case blocks. A branch that skips an index leaves that slot
            ' as Nothing for its language. Slots 400, 448, 488 and 600 to 667 are filled in the
            ' two Chinese branches and not in the English one.
            Case TRAD_CHI
                ' The Traditional Chinese block assigns every index the English block does, plus
                ' 400, 448, 488 and 600 to 667. Some Latin fragments stay unchanged inside its
                ' texts, such as F1, MA, Vol, Delta, %K and %D.
                langString(0) = "期貨易"
                langString(1) = "登入名稱或密碼輸入錯誤超過之三次，期貨易戶口已被凍結！請致電(日) 5550 0101;(夜) 5550 0102查詢。"
                langString(2) = "期貨易戶口不能重複登入，請致電(日) 5550 0101;(夜) 5550 0102查詢。"
                langString(3) = "登入名稱或密碼輸入錯誤，請檢查鍵盤上的 'Caps Lock' (A 燈) 是否亮著。如正亮著， 請再按 'Caps Lock' 取消它，重新輸入"
                langString(4) = "不能連接伺服器，請致電5550 0101查詢。"
                langString(5) = "伺服器連接出現問題，請致電5550 0101查詢。"
                langString(6) = "請輸入合約代號 !"
                langString(7) = "沒有此合約代號 !"
                langString(8) = "請輸入價格 !"
                langString(9) = "價格必須大於零 !"
                langString(10) = "請輸入數量 !"
                ' Like English 11, this text ends in "= ", so the maximum can be appended directly
                ' and the same concatenation works in both languages.
                langString(11) = "數量不能大於最大預設數量 = "
                langString(12) = "數量必須大於零 !"
                langString(13) = "請輸入戶口 !"
                langString(14) = "戶口不存在或已被凍結 !"
                ' 15 ends in a space and 16 starts with one, matching the English split. The same
                ' concatenation code therefore gives a correctly spaced sentence in either
                ' language.
                langString(15) = "輸入價格與市價相差大於 "
                langString(16) = " ! 要繼續嗎 ?"
                langString(17) = "落盤指令"
                langString(18) = "輸入錯誤 !"

                langString(19) = "認購"
                langString(20) = "認沽"
                langString(21) = "一月"
                langString(22) = "二月"
                langString(23) = "三月"
                langString(24) = "四月"
                langString(25) = "五月"
                langString(26) = "六月"
                langString(27) = "七月"
                langString(28) = "八月"
                langString(29) = "九月"
                langString(30) = "十月"
                langString(31) = "十一月"
                langString(32) = "十二月"
                langString(33) = "期貨"
                langString(34) = "合約不能交易,請再輸入新合約 !"
                langString(35) = "啟動條件中的合約不存在 !"
                langString(36) = "請輸入條件價格 !"
                langString(37) = "條件價格必須大於零 !"
                langString(38) = "請輸入落盤合約 !"
                langString(39) = "確定 ?"
                langString(40) = "移除行 "
                langString(41) = "轉變平均價格的戶口"
                langString(42) = "隱藏"
                langString(43) = "顯示"
                langString(44) = "買入"
                langString(45) = "沽出"
                langString(46) = "M"
                langString(47) = "減少落盤指令失敗 !"
                langString(48) = "成交交易. 登入戶口: "
                langString(49) = "預設列印機會將交易列印."
                langString(50) = "列印交易時發生錯誤 !"
                langString(51) = "莊家問價"
                langString(52) = "成功變更戶口名單 !"
                langString(53) = "預設數量必須大於零 !"
                langString(54) = "預設數量必須少於最大預設數量 !"
                langString(55) = "漲價點數必須少於一百!"
                langString(56) = "價值偏差警告值必須大於零 !"
                langString(57) = "成功變更用戶設定 !"
                langString(58) = "設定落盤指令"
                langString(59) = "預設數量必須為整數 !"
                langString(60) = "漲價點數必須為數字 !"
                langString(61) = "價值偏差警告值必須為數字 !"
                langString(62) = "新增止蝕盤"
                langString(63) = "啟動條件合約和落盤合約不一致! 確定 ?"
                langString(64) = "買入止蝕須用 >=. 確定 ?"
                langString(65) = "沽出止蝕須用 <=. 確定 ?"
                langString(66) = "落盤合約不存在 !"
                langString(67) = "請輸入落盤價格 !"
                langString(68) = "落盤價格必須大於零 !"
                langString(69) = "( 進階 )"
                langString(70) = "請輸入考慮時間 !"
                langString(71) = "考慮時間必須少於30秒 !"
                langString(72) = "漲價點數必須大於零 !"
                langString(73) = "( 簡單 )"
                langString(74) = "輸入貯存盤"
                langString(75) = "買入價"
                langString(76) = "沽出價"
                langString(77) = "成交價"
                langString(78) = "買入止蝕"
                langString(79) = "沽出止蝕"
                langString(80) = "系統運作中發生錯誤.系統將會即時關閉 !"
                langString(81) = "預設"
                langString(82) = "個人報價組合"
                langString(83) = "個人報價組合"
                langString(84) = "已收到"
                langString(85) = "等待審批"
                langString(86) = "處理中"
                langString(87) = "已掛牌"
                langString(88) = "已被拒絕"
                langString(89) = "已取消"
                langString(90) = "已成交"
                langString(91) = "不明"
                langString(92) = "不能批准輸入指令 !"
                langString(93) = "不能拒絕輸入指令 !"
                langString(94) = "請輸入登入名稱 !"
                langString(95) = "請輸入原有密碼 !"
                langString(96) = "密碼必須擁有最少六個字母 !"
                langString(97) = "請輸入確認新密碼 !"
                langString(98) = "密碼已成功變更 !"
                langString(99) = "變更密碼失敗 !"
                langString(100) = "新密碼和確認密碼不一致 !"
                langString(101) = "合約狀態已改變 ! 指令已被取消 !"
                langString(102) = "改變落盤指令失敗 !"
                langString(103) = "新輸入數量不能大於原有數量 !"
                langString(104) = "最大用戶設定為十個 !"
                langString(105) = "正常"
                langString(106) = "已被凍結"
                langString(107) = "輸入落盤指令失敗 !"
                langString(108) = "列印交易"
                langString(109) = "你的網絡連線不穩定,請檢查網絡連線及重新啟動系統 !"
                langString(110) = "連線錯誤"
                langString(111) = "買(一)"
                langString(112) = "沽(一)"
                langString(113) = "買 -M"
                langString(114) = "沽 -M"
                ' 115 to 118 keep the English spacing at the joins: two leading spaces before the
                ' price and quantity labels and three before the closing instruction. The
                ' assembled message is spaced the same way in Chinese.
                langString(115) = "你有一個止蝕盤被啟動.   合約: "
                langString(116) = "  價格: "
                langString(117) = "  數量: "
                langString(118) = "   按 '確定' 落盤或按 '取消' 移除."
                langString(119) = "止蝕盤警告"
                langString(120) = "  ( 用戶 : "
                langString(121) = "全部移除"
                langString(122) = "可使用"
                langString(123) = "不可使用"
                langString(124) = "輸入價格和最新成交價相差二十個百分點。 要繼續嗎 ?"
                langString(125) = "是"
                langString(126) = "否"
                langString(127) = "你只可以移除 ‘以市價 買入/沽出 後執行’ 的止蝕盤"
                langString(128) = "移動平均線"
                langString(129) = "請輸入正整數 !"
                langString(130) = "指標"
                langString(131) = "圖樣"
                langString(132) = "Delta"
                langString(133) = "引伸波幅"
                langString(134) = "成交量"
                langString(135) = "成交價"
                langString(136) = "價格未就緒 !"
                langString(137) = "價格"
                langString(138) = "風險參數"

                langString(139) = "下載新版本"
                langString(140) = "下載完成 !"
                langString(141) = "下載失敗 !"

                langString(142) = "期貨"
                langString(143) = "移動平均線 (MA)"
                langString(144) = "數量 (Vol)"
                langString(145) = "合約"
                langString(146) = "條件"
                langString(147) = "指令"
                langString(148) = "落盤"
                langString(149) = "提示"
                langString(150) = "觸發之後停用"
                langString(151) = "聲音"
                langString(152) = "是"
                langString(153) = "否"
                langString(154) = "落盤 (需要確認)"
                langString(155) = "上"
                langString(156) = "下"
                langString(157) = "使用中"
                langString(158) = "停用"
                langString(159) = "沒有"
                ' 160 to 162 keep the leading space of the English forms. For example, "5" & 160 &
                ' "10" & 162 still places a space after each number.
                langString(160) = " 分鐘 MA 上穿 "
                langString(161) = " 分鐘 MA 下穿 "
                langString(162) = " 分鐘 MA"
                langString(163) = "  及  "
                langString(164) = "數量上穿 "
                langString(165) = "數量下穿 "
                langString(166) = "複製程式買賣指令 : "
                langString(167) = "移除程式買賣指令 : "
                langString(168) = "  或  "
                langString(169) = "及"
                langString(170) = "或"
                langString(171) = "註釋"
                langString(172) = "這合約不能在指標使用 !"
                langString(173) = "請選擇一個或以上規則 !"
                langString(174) = "程式買賣"

                langString(175) = "隨機指數"
                langString(176) = "隨機指數 買入信號 : %K 低於 "
                langString(177) = " 及 %K 上穿 %D"
                langString(178) = "隨機指數 沽出信號 : %K 高於 "
                langString(179) = " 及 %K 下穿 %D"

                langString(180) = "恆生指數"
                langString(181) = "H股指數"

                langString(182) = "競價盤價格必須 = 0 !"
                langString(183) = "這合約不能落競價盤 !"

                langString(184) = "限價盤"
                langString(185) = "競價盤"
                langString(186) = "價格必須等於零 !"

                langString(187) = "戶口"
                langString(188) = "你的下單指令與上一個重覆(資料如下)! 如有問題請電5550 0101查詢。"

                langString(189) = "數量"
                langString(190) = "總行數  "

                langString(191) = "要關閉程式嗎 ?"

                langString(192) = "成功設定熱鍵 !"
                langString(193) = "你的下單指令與上一個所取消的指令相同(資料如下)! 如有問題請電5550 0101查詢。"

                langString(194) = "參考編號"
                langString(195) = "落盤時間"
                langString(196) = "P / L"
                langString(197) = "組合Delta"
                langString(198) = "Delta"
                langString(199) = "重整交易完成"


                langString(220) = "協議書"
                langString(221) = "我同意"
                langString(222) = "我不同意"

                langString(223) = "關閉"

                langString(224) = "到價提示"
                langString(225) = "目標價"
                langString(226) = "戶口"
                langString(227) = "電話"

                langString(228) = "更改到價提示"
                langString(229) = "條件"
                langString(230) = "合約"
                langString(231) = "買/沽/成交 價"
                langString(232) = "比較"
                langString(233) = "目標價"

                langString(234) = "入盤"
                langString(235) = "戶口"

                langString(236) = "更改"
                langString(237) = "移除"
                langString(238) = "關閉"

                langString(239) = "合約:"
                langString(240) = "找"
                'Market Data
                langString(241) = "顯示"
                langString(242) = "開市價"
                langString(243) = "最高價"
                langString(244) = "最低價"
                langString(245) = "買入價"
                langString(246) = "沽出價"
                langString(247) = "成交價"
                langString(248) = "加權價"
                langString(249) = "平均價"
                langString(250) = "成交量"
                langString(251) = "上日收市"
                langString(252) = "最新成交價"
                langString(253) = "最新成交量"
                langString(254) = "全日成交量"

                langString(255) = "莊家問價"
                langString(256) = "下載新版本"

                langString(257) = "買(五)"
                langString(258) = "買(四)"
                langString(259) = "買(三)"
                langString(260) = "買(二)"
                langString(261) = "買(一)"
                langString(262) = "沽(一)"
                langString(263) = "沽(二)"
                langString(264) = "沽(三)"
                langString(265) = "沽(四)"
                langString(266) = "沽(五)"
                langString(267) = "入盤"
                langString(268) = "合約"
                langString(269) = "價格"
                langString(270) = "數量"
                langString(271) = "戶口"
                langString(272) = "漲價點數"
                langString(273) = "競價盤(AO)"
                langString(274) = "買入"
                langString(275) = "沽出"


                langString(276) = "重整交易"

                ' News
                langString(277) = "市場資訊"

                ' Alert
                langString(278) = "止蝕盤"

                langString(279) = "到價提示"

                langString(280) = "聊天室"

                ' Option
                langString(281) = "設定"
                langString(282) = "訊息"
                langString(283) = "熱鍵"
                langString(284) = "圖表"

                langString(285) = "期權"

                ' News
                langString(286) = "新聞"

                'Foreign Futures
                langString(287) = "外國期貨"

                'Market Data
                langString(288) = "市場資訊"
                langString(289) = "預設"
                langString(290) = "設定個人報價組合"
                langString(291) = "顯示預設"
                langString(292) = "個人報價組合"

                langString(293) = "合約"
                langString(294) = "改變"
                langString(295) = "溢價/折價"

                langString(296) = "買"
                langString(297) = "沽"

                langString(298) = "未平倉合約"
                langString(299) = "平均價"
                langString(300) = "戶口"
                langString(301) = "只顯示即日交易"

                'Foward Position
                langString(302) = "合約"

                langString(303) = "買量"
                langString(304) = "沽量"
                langString(305) = "淨量"

                langString(306) = "平均買價"
                langString(307) = "平均沽價"
                langString(308) = "淨價格"
                langString(309) = "損益"

                'Position Report
                langString(310) = "參考可動用資金"
                langString(311) = "支票"
                langString(312) = "現金轉帳"
                langString(313) = "現金結餘"
                langString(314) = "帳面損益"
                langString(315) = "可動用資金"
                langString(316) = "透支額"
                langString(317) = "按金倍數"
                langString(318) = "按金要求"

                'Stop Limit
                langString(319) = "止蝕盤"
                langString(320) = "請注意: 若用戶關閉此系統，止蝕盤則不會執行。"
                langString(321) = "簡單"
                langString(322) = "進階"

                langString(323) = "條件"
                langString(324) = "目標價"
                langString(325) = "止蝕盤種類"
                langString(326) = "考慮時間"

                langString(327) = "增入"
                langString(328) = "條件"
                langString(329) = "買/沽/成交 價"
                langString(330) = "比較"
                langString(331) = "買入 / 沽出"
                langString(332) = "條件"
                langString(333) = "更改"
                langString(334) = "條件"
                langString(335) = "移除"

                'Enter Order Setting
                langString(336) = "用戶設定"
                langString(337) = "預設數量"
                langString(338) = "最大預設數量"
                langString(339) = "漲價點數 (0-100)"
                langString(340) = "顯示成交視窗"
                langString(341) = "聲音模式"
                langString(342) = "市價偏差警告 (期貨)"
                langString(343) = "不使用 重覆下單指令警告"
                langString(344) = "不使用 下單指令核實"
                langString(345) = "設定"

                'Month Code Settings
                langString(346) = "月份編號"

                'A/C List Settings
                langString(347) = "戶口名單"
                langString(348) = "戶口"
                langString(349) = "電話"

                langString(350) = "設定"

                langString(351) = "服務提供者資訊"
                langString(352) = "協議"

                'Help
                langString(353) = "熱鍵"

                ' Function Key Settings
                langString(354) = "熱鍵設定"
                langString(355) = "熱鍵 - F1"
                langString(356) = "熱鍵 - F2"
                langString(357) = "熱鍵 - F5"
                langString(358) = "熱鍵 - F6"

                langString(359) = "設定熱鍵"

                langString(360) = "自動以市價 買入/沽出 後執行止賺或止蝕"
                langString(361) = "以市價 買入/沽出 後執行止賺或止蝕"
                langString(362) = "移除"
                langString(363) = "落盤"
                langString(364) = "比較"
                langString(365) = "以市價 買入/沽出 後執行止賺或止蝕"
                langString(366) = "合約"

                langString(367) = "買/沽"
                langString(368) = "漲價點數"
                langString(369) = "數量"
                langString(370) = "目標價"
                langString(371) = "止蝕價"
                langString(372) = "止蝕目標價"
                langString(373) = "參考編號"
                langString(374) = "成交量"
                langString(375) = "狀態"

                'option
                langString(376) = "期權"
                langString(377) = "合約"
                langString(378) = "月份"
                langString(379) = "年份"

                langString(380) = "顯示"
                langString(381) = "計算"

                ' option report
                langString(382) = "合約"
                langString(383) = "開市價"
                langString(384) = "最高價"
                langString(385) = "最低價"
                langString(386) = "買入價"
                langString(387) = "沽出價"
                langString(388) = "成交價"
                langString(389) = "成交量"
                langString(390) = "上日收市"
                langString(391) = "改變"
                langString(392) = "溢價/折價"

                ' option
                langString(393) = "認購期權"
                langString(394) = "認沽期權"
                langString(395) = "買量"
                langString(396) = "買入價"
                langString(397) = "沽出價"
                langString(398) = "沽量"
                langString(399) = "行使價"

                ' Slot 400 is filled only here and in the Simplified Chinese branch. It stays
                ' Nothing when English is loaded.
                langString(400) = "買入價"

                'option order report
                ' Reason for putting new order according to seq value of state.
                langString(401) = "已掛牌"
                langString(402) = "等待處理"
                langString(403) = "需要審批"

                langString(404) = "合約"
                langString(405) = "價格"
                langString(406) = "買量"
                langString(407) = "沽量"
                langString(408) = "狀態"
                langString(409) = "戶口"
                langString(410) = "輸入者"
                langString(411) = "時間"
                langString(412) = "落盤編號"
                langString(413) = "種類"
                langString(414) = "訊息"

                'future report
                langString(415) = "取消"
                langString(416) = "顯示"
                langString(417) = "成交"
                langString(418) = "總行數   "

                langString(419) = "我的交易"
                langString(420) = "已成交"
                langString(421) = "列印"

                'option Order Report
                langString(422) = "合約"
                langString(423) = "成交價"
                langString(424) = "落盤價"
                langString(425) = "買量"
                langString(426) = "沽量"
                langString(427) = "狀態"
                langString(428) = "戶口"
                langString(429) = "輸入者"
                langString(430) = "取消者"
                langString(431) = "落盤時間"
                langString(432) = "執行時間"
                langString(433) = "落盤編號"
                langString(434) = "參考編號"
                langString(435) = "種類"
                langString(436) = "訊息"

                ' Chart Components
                langString(437) = "長條圖"
                langString(438) = "蠟燭圖"
                langString(439) = "移動平均線"
                langString(440) = "週期"
                langString(441) = "設定"
                langString(442) = "週期"

                'Chart Toolbar
                langString(443) = "畫線"
                langString(444) = "清除線"
                langString(445) = "觀看全圖"
                langString(446) = "縮小"
                langString(447) = "放大"

                ' Foreign Futures Global Market Data
                langString(448) = "外國期貨價格"
                langString(449) = "重整交易中..."


                langString(451) = "消除"
                langString(452) = "當程式反應較慢（尤當市況急速）時，可按此按鈕。"

                langString(454) = "到價提示"

                langString(455) = "貯存盤"
                langString(456) = "買量"
                langString(457) = "沽量"
                langString(458) = "增入並儲存"

                langString(459) = "相同貯存盤已存在!"

                langString(460) = "買量"
                langString(461) = "沽量"

                langString(462) = "相同止蝕盤已存在!"

                langString(465) = "隱藏倉底"
                langString(466) = "顯示倉底"
                langString(467) = "市場"
                langString(468) = "代號"
                langString(469) = "名稱"
                langString(470) = "月"
                langString(471) = "年"
                langString(472) = "時間"
                langString(475) = "伺服器: "
                langString(476) = "報價連線: "
                langString(477) = "交易連線: "
                langString(478) = "已連線"
                langString(479) = "未能連線"

                langString(480) = "批盤員只能在公司內登錄系統!"
                langString(481) = "由於閣下並非在公司登錄系統, 所以不能更改或下盤."

                langString(482) = "更改密碼"

                langString(483) = "登入名稱"
                langString(484) = "舊密碼"
                langString(485) = "新密碼"
                langString(486) = "確定新密碼"
                langString(487) = "確定"

                'Foreign Futures Global Market Data
                langString(488) = "外國期貨價格"
                langString(489) = "買入"
                langString(490) = "沽出"

                'HotKey
                langString(491) = "基本設定"
                langString(492) = "合約"
                langString(493) = "預設數量"
                langString(494) = "戶口"
                langString(495) = "設定全部熱鍵"

                langString(496) = "市價買入後執行止賺或止蝕"
                langString(497) = "熱鍵 - F1"
                langString(498) = "熱鍵 - F2"
                ' The step numbers here are Chinese numerals rather than digits, and 1613 refers
                ' back to them the same way English 507 refers to its digits. Each language's
                ' back-reference has to match its own step text.
                langString(499) = "一. 市價買入盤"
                langString(500) = "價格 ="
                langString(501) = "二. 若上述市價盤成交後, 然後將會執行的止賺或止蝕盤"
                langString(502) = "沽出目標價 = 上述市價盤成交價"
                langString(503) = "沽出止蝕價 = 上述市價盤成交價"
                langString(504) = "止蝕目標價 = 沽出止蝕價"
                langString(505) = "自動以市價買入後執行止賺或止蝕"
                langString(506) = "若"
                langString(507) = "然後執行上述指令一和二"
                langString(508) = "增入自動以市價買入後執行止賺或止蝕"

                langString(509) = "市價沽出後執行止賺或止蝕"
                langString(510) = "熱鍵 - F5"
                langString(511) = "熱鍵 - F6"
                langString(512) = "三. 市價沽出盤"
                langString(513) = "價格 ="
                langString(514) = "四. 若上述市價盤成交後, 然後將會執行的止賺或止蝕盤"
                langString(515) = "買入目標價 = 上述市價盤成交價"
                langString(516) = "買入止蝕價 = 上述市價盤成交價"
                langString(517) = "止蝕目標價 = 買入止蝕價"
                langString(518) = "自動以市價沽出後執行止賺或止蝕"
                langString(519) = "若"
                langString(520) = "然後執行上述指令三和四"
                langString(521) = "增入自動以市價沽出後執行止賺或止蝕"

                'Login Form
                langString(522) = "登入名稱"
                langString(523) = "密碼"
                langString(524) = "更改密碼"
                langString(525) = "登入"

                'User Defined Market Data
                langString(526) = "可供選擇"
                langString(527) = "個人報價組合"
                langString(528) = "增加 >"
                langString(529) = "< 移除"
                langString(530) = "關閉"
                langString(531) = "<<< 全部移除"
                langString(532) = "代號"
                langString(533) = "月份"
                langString(534) = "年份"

                langString(535) = "期貨"
                langString(536) = "認購期權"
                langString(537) = "認沽期權"
                langString(538) = "全部顯示"
                langString(539) = "篩選"
                langString(540) = "認購期權"
                langString(541) = "認沽期權"

                'Message Form
                langString(542) = "資訊"

                'Amend Order Form
                langString(543) = "確定"
                langString(544) = "取消落盤"
                langString(545) = "合約"
                langString(546) = "價格"
                langString(547) = "種類"
                langString(548) = "買入/沽出"
                langString(549) = "原有數量"
                langString(550) = "新數量"
                langString(551) = "戶口"
                ' In both Chinese branches 552 ends in a space, while the English value does not.
                ' The texts for this label therefore differ in trailing whitespace across
                ' languages.
                langString(552) = "落盤編號 "
                langString(553) = "更改"
                langString(554) = "移除"

                'Order Confirmation Form
                langString(555) = "落盤核實"
                langString(556) = "合約"
                langString(557) = "種類"
                langString(558) = "價格"
                langString(559) = "數量"
                langString(560) = "戶口"
                langString(561) = "戶口名稱"
                langString(562) = "按金"
                langString(563) = "確認"
                langString(564) = "取消"

                'Order Done Form
                langString(565) = "成交"
                langString(566) = "合約"
                langString(567) = "成交價"
                langString(568) = "數量"
                langString(569) = "戶口"
                langString(570) = "電話"

                'Duplicate Order Warning Form
                langString(571) = "重覆下單指令警告"

                'Order Approval Form
                langString(572) = "落盤審批"
                langString(573) = "落盤"
                langString(574) = "落盤編號"
                langString(575) = "合約"
                langString(576) = "買入/沽出"
                langString(577) = "價格"
                langString(578) = "數量"
                langString(579) = "戶口"

                'Search Account Form
                langString(580) = "戶口代號"
                langString(581) = "名稱"
                langString(582) = "經紀"

                'Account Information Form
                langString(583) = "可動用資金"
                langString(584) = "支票"
                langString(585) = "現金轉帳"
                langString(586) = "現金結餘"
                langString(587) = "FPL"
                langString(588) = "可動用資金"
                langString(589) = "透支額"
                langString(590) = "按金倍數"
                langString(591) = "按金要求"
                langString(592) = "按金要求(所有盤)"

                'Approve Order Form
                langString(593) = "批准"
                langString(594) = "拒絕"
                langString(595) = "取消"

                'Print or Save To File Form
                langString(596) = "列印 及 貯存檔案"
                langString(597) = "列印"
                langString(598) = "貯存檔案"
                langString(599) = "確定"

                '----------------------------------------------------------------
                'Program Trading Form
                langString(600) = "程式買賣"
                langString(601) = "加入程式買賣指令"
                langString(602) = "程式名稱"
                langString(603) = "註釋"
                langString(604) = "合約"
                langString(605) = "找"
                langString(606) = "規則"
                langString(607) = "指令"
                langString(608) = "提示"
                langString(609) = "落盤 (需要確認)"
                langString(610) = "觸發之後停用"
                langString(611) = "觸發聲音"

                langString(612) = "程式買賣內容"
                langString(613) = "取消"
                langString(614) = "確定"

                langString(615) = "規則 :  移動平均線"
                langString(616) = "當"
                langString(617) = "分鐘 移動平均線"
                langString(618) = "穿"
                langString(619) = "分鐘 移動平均線"
                langString(620) = "取消"
                langString(621) = "確定"

                langString(622) = "程式買賣"
                langString(623) = "技術指標提示"
                langString(624) = "編號"
                langString(625) = "名稱"
                langString(626) = "觸發次數"
                langString(627) = "上次觸發時間"
                langString(628) = "狀態"
                langString(629) = "使用"
                langString(630) = "加入新規則"
                langString(631) = "修改規則"
                langString(632) = "複製規則"
                langString(633) = "移除規則"

                langString(634) = "程式買賣內容"
                langString(635) = "程式買賣提示"
                langString(636) = "編號"
                langString(637) = "合約"
                langString(638) = "名稱"
                langString(639) = "觸發時間"
                langString(640) = "註釋"
                langString(641) = "觸發條件"

                langString(642) = "程式買賣尋找合約"
                langString(643) = "確定"
                langString(644) = "取消"

                langString(645) = "規則 :  隨機指數"
                langString(646) = "%K 參數"
                langString(647) = "時間週期"
                ' "Slowing" at 648 stays in English in both Chinese branches, as do the %K and %D
                ' markers in 646 to 660.
                langString(648) = "Slowing"
                langString(649) = "%D 參數"
                langString(650) = "時間週期"
                langString(651) = "方式"
                langString(652) = "簡易"

                langString(653) = "買入信號"
                langString(654) = "%K 低於"
                langString(655) = "及"
                langString(656) = "%K 上穿 %D"

                langString(657) = "沽出信號"
                langString(658) = "%K 高於"
                langString(659) = "及"
                langString(660) = "%K 下穿 %D"

                langString(661) = "取消"
                langString(662) = "確定"

                langString(663) = "規則 :  數量"
                langString(664) = "當 數量"
                langString(665) = "穿"

                langString(666) = "取消"
                langString(667) = "確定"

                '------------------------------
                'Search Account Form
                langString(668) = "尋找戶口"
                langString(669) = "確定"
                langString(670) = "取消"
                langString(671) = "戶口 (港期)"
                langString(672) = "戶口名稱"
                langString(673) = "經紀編號"
                langString(674) = "狀態"

                'Search Contract Form
                langString(675) = "尋找合約"
                langString(676) = "確定"
                langString(677) = "取消"
                langString(678) = "代號"
                langString(679) = "月份"
                langString(680) = "年份"
                langString(681) = "期貨"
                langString(682) = "認購期權"
                langString(683) = "認沽期權"
                langString(684) = "全部顯示"
                langString(685) = "篩選"
                ' The Chinese text of 686 has no quote characters around the cancel word, so only
                ' the English value needs the doubled-quote form.
                langString(686) = "請選擇一種合約, 或按 取消 鍵"

                'Stop Limit Form
                langString(687) = "止蝕盤"
                langString(688) = "止蝕盤到價通知"
                langString(689) = "目標價"
                langString(690) = "戶口"
                langString(691) = "電話"
                langString(692) = "止蝕盤距離自動執行時間尚有"
                langString(693) = "秒"
                langString(694) = "合約"
                langString(695) = "價格"
                langString(696) = "數量"

                'Change Stop Limit Form
                langString(697) = "更改止蝕盤"
                langString(698) = "條件"
                langString(699) = "合約"
                langString(700) = "買/沽/成交 價"
                langString(701) = "比較"
                langString(702) = "目標價"
                langString(703) = "入盤"
                langString(704) = "戶口"
                langString(705) = "合約"
                langString(706) = "價格"
                langString(707) = "數量"
                langString(708) = "買/沽"
                langString(709) = "考慮時間"
                langString(710) = "落盤"
                langString(711) = "更改"
                langString(712) = "移除"
                langString(713) = "關閉"

                'Change Stored Order Form
                langString(714) = "更改貯存盤"
                langString(715) = "入盤"
                langString(716) = "戶口"
                langString(717) = "合約"
                langString(718) = "價格"
                langString(719) = "數量"
                langString(720) = "買入/沽出"
                langString(721) = "更改"
                langString(722) = "移除"
                langString(723) = "關閉"

                'System Message Form
                langString(724) = "系統訊息"
                langString(725) = "時間"

                langString(730) = "系統訊息"
                langString(731) = "時間"

                langString(732) = "確定"
                ' 733 ends with a space and 734 starts with one, as in English. An account number
                ' placed between them is spaced the same way in every language.
                langString(733) = "戶口 "
                langString(734) = " 暫時凍結."

                langString(735) = "外國期貨不能以競價盤下單 !"

                langString(736) = "戶口(外期)"
                langString(737) = "外期倉底"
                langString(738) = "外期倉底"

                langString(739) = "市場"
                langString(740) = "合約"
                langString(741) = "月份"
                langString(742) = "年"
                langString(743) = "長倉"
                langString(744) = "短倉"
                langString(745) = "淨倉"
                langString(746) = "買入價"
                langString(747) = "沽出價"
                langString(748) = "淨價格"
                langString(749) = "貨幣"
                langString(750) = "轉下結餘"
                langString(751) = "未實現盈虧"
                langString(752) = "資產結餘"
                langString(753) = "基本按金"
                langString(754) = "維持按金"
                langString(755) = "可用按金"

                langString(756) = "合約資料"

                langString(760) = "此用戶: XXXXXX, 戶口: [YYYYYY] 並沒有外國期貨戶口!"
                langString(761) = "L/F"
                langString(762) = "等待取消"

                langString(763) = "預設市場組合"
                langString(764) = "個人報價組合"
                langString(765) = "顯示"
                langString(766) = "設定"

                langString(767) = "閣下不能買賣外國期貨"
                langString(768) = "港期"
                langString(769) = "外期"
                langString(770) = "閣下不能買賣香港期貨"

                langString(771) = "合約 XXXXX 的價格為零, 你確定嗎?"
                ' This is built with the same two Environment.NewLine breaks as the English text,
                ' so it also shows as three lines.
                langString(772) = "本系統暫時只提供此期貨合約之報價," + System.Environment.NewLine + "閣下如欲下單買賣此合約," + System.Environment.NewLine + "請聯絡客戶主任或致電本公司24 小時落盤熱線: 55500102"

                langString(773) = "其他系統"
                langString(774) = "PATS/ P-Trader/ PDA 用戶如欲落盤, 請致電 5550 0102."
                langString(775) = "開設外國期貨戶口, 可享免費外國期貨報價及交易系統, 詳情請致電 (852) 5550 0102."

                langString(776) = "顯示買賣力量棒"
                langString(777) = "使用滑鼠輪"
                langString(778) = "顯示即時圖表"
                langString(779) = "紀錄全日成交"
                langString(780) = "代號"

                langString(781) = "點撃以顯示已掛牌合約價格"
                langString(782) = "實時更新客戶倉底"

                langString(783) = "倉底顯示已調整小型期貨/期權的損益點數"
                langString(784) = "全取消"
                langString(786) = "按金比率(所有盤)"
                langString(787) = "輸入者"
                langString(791) = "詳細市場交易: "
                langString(792) = "時間"
                langString(793) = "買入"
                langString(794) = "沽出"
                langString(795) = "成交價"
                langString(796) = "量"
                langString(797) = "儲存"
                langString(798) = "重整"
                langString(799) = "你確定嗎? 收市前重整會令系統變得緩慢!"

                langString(801) = "只能移除而不可更改「自動以市價沽出後執行止賺或止蝕」相關的止蝕盤!"
                langString(802) = "只能移除而不可更改「自動以市價沽出後執行止賺或止蝕」相關的止賺盤!"

                langString(806) = "二十口價位"
                langString(807) = "二十口價位"

                langString(808) = "選擇合約"
                langString(809) = "盤數量"
                langString(810) = "合約數量"
                langString(811) = "買入價"
                langString(812) = "沽出價"
                langString(813) = "首二十口價位合約數量"

                langString(816) = "個人外國期貨報價組合"
                langString(817) = "可供選擇"
                langString(818) = "增加 >"
                langString(819) = "< 移除"
                langString(820) = "關閉"
                langString(821) = "<<< 全部移除"

                langString(822) = "市場"
                langString(823) = "全部顯示"
                langString(824) = "篩選"

                langString(827) = "港期"
                langString(828) = "外期"

                langString(829) = "市場"
                langString(830) = "股票"

                langString(840) = "價值偏差警告值必須為 0 至 5% !"
                langString(841) = "市價偏差警告 (股票期貨)"
                langString(842) = "新視窗顯示"

                langString(843) = "即時恆生指數"
                langString(844) = "即時H股指數"

                langString(850) = "成交紀錄"

                langString(851) = "合約"
                langString(852) = "成交價"
                langString(853) = "買量"
                langString(854) = "沽量"

                langString(855) = "24 小時循環報價"

                langString(856) = "AutoTrade 虛擬落盤平台"

            ' This branch fills the same indices as the other two, but some blocks come in a
            ' different order; 454 to 462 follow 465 to 481 here. Order does not matter, because
            ' each statement writes one slot and no slot is read during loading.
            Case SIMP_CHI
                '----------------------------------------------------------------
                'Connection Form
                langString(0) = "期货易"
                langString(1) = "登入名称或密码输入错误超过之三次，期货易户口已被冻结！请致电(日) 5550 0101;(夜) 5550 0102查询。"
                langString(2) = "期货易户口不能重复登入，请致电(日) 5550 0101;(夜) 5550 0102查询。"
                langString(3) = "登入名称或密码输入错误，请检查键盘上的 'Caps Lock' (A 灯) 是否亮着。如正亮着， 请再按 'Caps Lock' 取消它，重新输入"
                langString(4) = "不能连接伺服器，请致电5550 0101查询。"
                langString(5) = "伺服器连接出现问题，请致电5550 0101查询。"

                '----------------------------------------------------------------
                'Enter Order Form
                langString(6) = "请输入合约代号 !"
                langString(7) = "没有此合约代号 !"
                langString(8) = "请输入价格 !"
                langString(9) = "价格必须大於零 !"
                langString(10) = "请输入数量 !"
                langString(11) = "数量不能大於最大预设数量 = "
                langString(12) = "数量必须大於零 !"
                langString(13) = "请输入户口 !"
                langString(14) = "户口不存在或已被冻结 !"
                langString(15) = "输入价格与市价相差大於 "
                langString(16) = " ! 要继续吗 ?"
                langString(17) = "落盘指令"
                langString(18) = "输入错误 !"

                langString(19) = "认购"
                langString(20) = "认沽"
                langString(21) = "一月"
                langString(22) = "二月"
                langString(23) = "三月"
                langString(24) = "四月"
                langString(25) = "五月"
                langString(26) = "六月"
                langString(27) = "七月"
                langString(28) = "八月"
                langString(29) = "九月"
                langString(30) = "十月"
                langString(31) = "十一月"
                langString(32) = "十二月"
                langString(33) = "期货"
                langString(34) = "合约不能交易,请再输入新合约 !"
                langString(35) = "启动条件中的合约不存在 !"
                langString(36) = "请输入条件价格 !"
                langString(37) = "条件价格必须大於零 !"
                langString(38) = "请输入落盘合约 !"
                langString(39) = "确定 ?"
                langString(40) = "移除行 "
                langString(41) = "转变平均价格的户口"
                langString(42) = "隐藏"
                langString(43) = "显示"
                langString(44) = "买入"
                langString(45) = "沽出"
                langString(46) = "M"
                langString(47) = "减少落盘指令失败 !"
                langString(48) = "成交交易. 登入户口: "
                langString(49) = "预设列印机会将交易列印."
                langString(50) = "列印交易时发生错误 !"
                langString(51) = "庄家问价"
                langString(52) = "成功变更户口名单 !"
                langString(53) = "预设数量必须大於零 !"
                langString(54) = "预设数量必须少於最大预设数量 !"
                langString(55) = "涨价点数必须少於一百 !"
                langString(56) = "价值偏差警告值必须大於零 !"
                langString(57) = "成功变更用户设定 !"
                langString(58) = "设定落盘指令"
                langString(59) = "预设数量必须为整数 !"
                langString(60) = "涨价点数必须为数字 !"
                langString(61) = "价值偏差警告值必须为数字 !"
                langString(62) = "新增止蚀盘"
                langString(63) = "启动条件合约和落盘合约不一致! 确定 ?"
                langString(64) = "买入止蚀须用 >=. 确定 ?"
                langString(65) = "沽出止蚀须用 <=. 确定 ?"
                langString(66) = "落盘合约不存在 !"
                langString(67) = "请输入落盘价格 !"
                langString(68) = "落盘价格必须大於零 !"
                langString(69) = "( 进阶 )"
                langString(70) = "请输入考虑时间 !"
                langString(71) = "考虑时间必须少於30秒 !"
                langString(72) = "涨价点数必须大於零 !"
                langString(73) = "( 简单 )"
                langString(74) = "输入贮存盘"
                langString(75) = "买入价"
                langString(76) = "沽出价"
                langString(77) = "成交价"
                langString(78) = "买入止蚀"
                langString(79) = "沽出止蚀"
                langString(80) = "系统运作中发生错误.系统将会即时关闭 !"
                langString(81) = "预设"
                langString(82) = "个人报价组合"
                langString(83) = "个人报价组合"
                langString(84) = "已收到"
                langString(85) = "等待审批"
                langString(86) = "处理中"
                langString(87) = "已挂牌"
                langString(88) = "已被拒绝"
                langString(89) = "已取消"
                langString(90) = "已成交"
                langString(91) = "不明"
                langString(92) = "不能批准输入指令 !"
                langString(93) = "不能拒绝输入指令 !"
                langString(94) = "请输入登入名称 !"
                langString(95) = "请输入原有密码 !"
                langString(96) = "密码必须拥有最少六个字母 !"
                langString(97) = "请输入确认新密码 !"
                langString(98) = "密码已成功变更 !"
                langString(99) = "变更密码失败 !"
                langString(100) = "新密码和确认密码不一致 !"
                langString(101) = "合约状态已改变 ! 指令已被取消 !"
                langString(102) = "改变落盘指令失败 !"
                langString(103) = "新输入数量不能大於原有数量 !"
                langString(104) = "最大用户设定为十个 !"
                langString(105) = "正常"
                langString(106) = "已被冻结"
                langString(107) = "输入落盘指令失败 !"
                langString(108) = "列印交易"
                langString(109) = "你的网络连线不稳定,请检查网络连线及重新启动系统 !"
                langString(110) = "连线错误"
                langString(111) = "买(一)"
                langString(112) = "沽(一)"
                langString(113) = "买 -M"
                langString(114) = "沽 -M"
                langString(115) = "你有一个止蚀盘被启动.   合约: "
                langString(116) = "  价格: "
                langString(117) = "  数量: "
                langString(118) = "   按 '确定' 落盘或按 '取消' 移除."
                langString(119) = "止蚀盘警告"
                langString(120) = "  ( 用户 : "
                langString(121) = "全部移除"
                langString(122) = "可使用"
                langString(123) = "不可使用"
                langString(124) = "输入价格和最新成交价相差二十个百分点。 要继续吗 ?"
                langString(125) = "是"
                langString(126) = "否"
                langString(127) = "你只可以移除 ‘以市价 买入/沽出 後执行’ 的止蚀盘"
                langString(128) = "移动平均线"
                langString(129) = "请输入正整数 !"
                langString(130) = "指标"
                langString(131) = "图样"
                ' ChrW(&HFEFF) puts a zero-width no-break space between "D" and "elta". It shows
                ' as "Delta" on screen, but the string is 6 characters long and an ordinal
                ' comparison with "Delta" is False. Searching or matching on this label therefore
                ' behaves differently in Simplified Chinese than in the other two languages.
                langString(132) = "D" & ChrW(&HFEFF) & "elta"
                langString(133) = "引伸波幅"
                langString(134) = "成交量"
                langString(135) = "成交价"
                langString(136) = "价格未就绪 !"
                langString(137) = "价格"
                langString(138) = "风险参数"

                langString(139) = "下载新版本"
                langString(140) = "下载完成 !"
                langString(141) = "下载失败 !"

                langString(142) = "期货"
                langString(143) = "移动平均线 (MA)"
                langString(144) = "数量 (Vol)"
                langString(145) = "合约"
                langString(146) = "条件"
                langString(147) = "指令"
                langString(148) = "落盘"
                langString(149) = "提示"
                langString(150) = "触发之後停用"
                langString(151) = "声音"
                langString(152) = "是"
                langString(153) = "否"
                langString(154) = "落盘 (需要确认)"
                langString(155) = "上"
                langString(156) = "下"
                langString(157) = "使用中"
                langString(158) = "停用"
                langString(159) = "没有"
                langString(160) = " 分钟 MA 上穿 "
                langString(161) = " 分钟 MA 下穿 "
                langString(162) = " 分钟 MA"
                langString(163) = "  及  "
                langString(164) = "数量上穿 "
                langString(165) = "数量下穿 "
                langString(166) = "复制程式买卖指令 : "
                langString(167) = "移除程式买卖指令 : "
                langString(168) = "  或  "
                langString(169) = "及"
                langString(170) = "或"
                langString(171) = "注释"
                langString(172) = "这合约不能在指标使用 !"
                langString(173) = "请选择一个或以上规则 !"
                langString(174) = "程式买卖"

                langString(175) = "随机指数"
                langString(176) = "随机指数 买入信号 : %K 低於 "
                langString(177) = " 及 %K 上穿 %D"
                langString(178) = "随机指数 沽出信号 : %K 高於 "
                langString(179) = " 及 %K 下穿 %D"

                langString(180) = "恒生指数"
                langString(181) = "H股指数"

                langString(182) = "竞价盘价格必须 = 0 !"
                langString(183) = "这合约不能落竞价盘 !"

                langString(184) = "限价盘"
                langString(185) = "竞价盘"
                langString(186) = "价格必须等於零 !"

                langString(187) = "户口"
                langString(188) = "你的下单指令与上一个重覆(资料如下)! 如有问题请电5550 0101查询。"

                langString(189) = "数量"
                langString(190) = "总行数  "

                langString(191) = "要关闭程式吗 ?"

                langString(192) = "成功设定热键 !"
                langString(193) = "你的下单指令与上一个所取消的指令相同(资料如下)! 如有问题请电5550 0101查询。"

                langString(194) = "参考编号"
                langString(195) = "落盘时间"
                langString(196) = "P / L"
                ' This value carries the same invisible U+FEFF character inside the word, so its
                ' length and its comparisons differ from a plain "Delta" label.
                langString(197) = "组合D" & ChrW(&HFEFF) & "elta"
                ' 198 stays a plain "Delta" with no hidden character. In this branch 132 and 198
                ' look alike on screen, but they are not equal strings.
                langString(198) = "Delta"
                langString(199) = "重整交易完成"

                '----------------------------------------------------------------
                ' Disclaimer Form
                langString(220) = "协议书"
                langString(221) = "我同意"
                langString(222) = "我不同意"

                langString(223) = "关闭"

                langString(224) = "到价提示"
                langString(225) = "目标价"
                langString(226) = "户口"
                langString(227) = "电话"

                langString(228) = "更改到价提示"
                langString(229) = "条件"
                langString(230) = "合约"
                langString(231) = "买/沽/成交 价"
                langString(232) = "比较"
                langString(233) = "目标价"

                langString(234) = "入盘"
                langString(235) = "户口"

                langString(236) = "更改"
                langString(237) = "移除"
                langString(238) = "关闭"

                langString(239) = "合约:"
                langString(240) = "找"
                'Market Data
                langString(241) = "显示"
                langString(242) = "开市价"
                langString(243) = "最高价"
                langString(244) = "最低价"
                langString(245) = "买入价"
                langString(246) = "沽出价"
                langString(247) = "成交价"
                langString(248) = "加权价"
                langString(249) = "平均价"
                langString(250) = "成交量"
                langString(251) = "上日收市"
                langString(252) = "最新成交价"
                langString(253) = "最新成交量"
                langString(254) = "全日成交量"

                langString(255) = "庄家问价"
                langString(256) = "下载新版本"

                langString(257) = "买(五)"
                langString(258) = "买(四)"
                langString(259) = "买(三)"
                langString(260) = "买(二)"
                langString(261) = "买(一)"
                langString(262) = "沽(一)"
                langString(263) = "沽(二)"
                langString(264) = "沽(三)"
                langString(265) = "沽(四)"
                langString(266) = "沽(五)"
                langString(267) = "入盘"
                langString(268) = "合约"
                langString(269) = "价格"
                langString(270) = "数量"
                langString(271) = "户口"
                langString(272) = "涨价点数"
                langString(273) = "竞价盘(AO)"
                langString(274) = "买入"
                langString(275) = "沽出"


                langString(276) = "重整交易"

                ' News
                langString(277) = "市场资讯"

                ' Alert
                langString(278) = "止蚀盘"

                langString(279) = "到价提示"

                langString(280) = "聊天室"

                ' Option
                langString(281) = "设定"
                langString(282) = "讯息"
                langString(283) = "热键"
                langString(284) = "图表"

                langString(285) = "期权"

                ' News
                langString(286) = "新闻"

                'Foreign Futures
                langString(287) = "外国期货"

                'Market Data
                langString(288) = "市场资讯"
                langString(289) = "预设"
                langString(290) = "设定个人报价组合"
                langString(291) = "显示预设"
                langString(292) = "个人报价组合"

                langString(293) = "合约"
                langString(294) = "改变"
                langString(295) = "溢价/折价"

                langString(296) = "买"
                langString(297) = "沽"

                langString(298) = "未平仓合约"
                langString(299) = "平均价"
                langString(300) = "户口"
                langString(301) = "只显示即日交易"

                'Foward Position
                langString(302) = "合约"

                langString(303) = "买量"
                langString(304) = "沽量"
                langString(305) = "净量"

                langString(306) = "平均买价"
                langString(307) = "平均沽价"
                langString(308) = "净价格"
                langString(309) = "损益"

                'Position Report
                langString(310) = "参考可动用资金"
                langString(311) = "支票"
                langString(312) = "现金转帐"
                langString(313) = "现金结馀"
                langString(314) = "帐面损益"
                langString(315) = "可动用资金"
                langString(316) = "透支额"
                langString(317) = "按金倍数"
                langString(318) = "按金要求"

                'Stop Limit
                langString(319) = "止蚀盘"
                langString(320) = "请注意: 若用户关闭此系统，止蚀盘则不会执行。"
                langString(321) = "简单"
                langString(322) = "进阶"

                langString(323) = "条件"
                langString(324) = "目标价"
                langString(325) = "止蚀盘种类"
                langString(326) = "考虑时间"

                langString(327) = "增入"
                langString(328) = "条件"
                langString(329) = "买/沽/成交 价"
                langString(330) = "比较"
                langString(331) = "买入 / 沽出"
                langString(332) = "条件"
                langString(333) = "更改"
                langString(334) = "条件"
                langString(335) = "移除"

                'Enter Order Setting
                langString(336) = "用户设定"
                langString(337) = "预设数量"
                langString(338) = "最大预设数量"
                langString(339) = "涨价点数 (0-100)"
                langString(340) = "显示成交视窗"
                langString(341) = "声音模式"
                langString(342) = "市价偏差警告 (期货)"
                langString(343) = "不使用 重覆下单指令警告"
                langString(344) = "不使用 下单指令核实"
                langString(345) = "设定"

                'Month Code Settings
                langString(346) = "月份编号"

                'A/C List Settings
                langString(347) = "户口名单"
                langString(348) = "户口"
                langString(349) = "电话"

                langString(350) = "设定"

                langString(351) = "服务提供者资讯"
                langString(352) = "协议"

                'Help
                langString(353) = "热键"

                ' Function Key Settings
                langString(354) = "热键设定"
                langString(355) = "热键 - F1"
                langString(356) = "热键 - F2"
                langString(357) = "热键 - F5"
                langString(358) = "热键 - F6"
                langString(359) = "设定热键"

                langString(360) = "自动以市价 买入/沽出 後执行止赚或止蚀"
                langString(361) = "以市价 买入/沽出 後执行止赚或止蚀"
                langString(362) = "移除"
                langString(363) = "落盘"
                langString(364) = "比较"
                langString(365) = "以市价 买入/沽出 後执行止赚或止蚀"
                langString(366) = "合约"

                langString(367) = "买/沽"
                langString(368) = "涨价点数"
                langString(369) = "数量"
                langString(370) = "目标价"
                langString(371) = "止蚀价"
                langString(372) = "止蚀目标价"
                langString(373) = "参考编号"
                langString(374) = "成交量"
                langString(375) = "状态"

                ' option
                langString(376) = "期权"
                langString(377) = "合约"
                langString(378) = "月份"
                langString(379) = "年份"

                langString(380) = "显示"
                langString(381) = "计算"

                ' option report
                langString(382) = "合约"
                langString(383) = "开市价"
                langString(384) = "最高价"
                langString(385) = "最低价"
                langString(386) = "买入价"
                langString(387) = "沽出价"
                langString(388) = "成交价"
                langString(389) = "成交量"
                langString(390) = "上日收市"
                langString(391) = "改变"
                langString(392) = "溢价/折价"

                ' option
                langString(393) = "认购期权"
                langString(394) = "认沽期权"
                langString(395) = "买量"
                langString(396) = "买入价"
                langString(397) = "沽出价"
                langString(398) = "沽量"
                langString(399) = "行使价"

                langString(400) = "买入价"

                ' option order report
                ' Reason for putting new order according to seq value of state.
                langString(401) = "已挂牌"
                langString(402) = "等待处理"
                langString(403) = "需要审批"

                langString(404) = "合约"
                langString(405) = "价格"
                langString(406) = "买量"
                langString(407) = "沽量"
                langString(408) = "状态"
                langString(409) = "户口"
                langString(410) = "输入者"
                langString(411) = "时间"
                langString(412) = "落盘编号"
                langString(413) = "种类"
                langString(414) = "讯息"

                'future report
                langString(415) = "取消"
                langString(416) = "显示"
                langString(417) = "成交"
                langString(418) = "总行数   "

                langString(419) = "我的交易"
                langString(420) = "已成交"
                langString(421) = "列印"

                'option Order Report
                langString(422) = "合约"
                langString(423) = "成交价"
                langString(424) = "落盘价"
                langString(425) = "买量"
                langString(426) = "沽量"
                langString(427) = "状态"
                langString(428) = "户口"
                langString(429) = "输入者"
                langString(430) = "取消者"
                langString(431) = "落盘时间"
                langString(432) = "执行时间"
                langString(433) = "落盘编号"
                langString(434) = "参考编号"
                langString(435) = "种类"
                langString(436) = "讯息"

                ' Chart Components
                langString(437) = "长条图"
                langString(438) = "蜡烛图"
                langString(439) = "移动平均线"
                langString(440) = "周期"
                langString(441) = "设定"
                langString(442) = "周期"

                'Chart Toolbar
                langString(443) = "画线"
                langString(444) = "清除线"
                langString(445) = "观看全图"
                langString(446) = "缩小"
                langString(447) = "放大"

                ' Foreign Futures Global Market Data
                langString(448) = "外国期货价格"
                langString(449) = "重整交易中..."

                langString(451) = "消除"
                langString(452) = "当程式反应较慢（尤当市况急速）时，可按此按钮。"

                langString(465) = "隐藏仓底"
                langString(466) = "显示仓底"
                langString(467) = "市场"
                langString(468) = "代号"
                langString(469) = "名称"
                langString(470) = "月"
                langString(471) = "年"
                langString(472) = "时间"
                langString(475) = "伺服器: "
                langString(476) = "报价连线: "
                langString(477) = "交易连线: "
                langString(478) = "已连线"
                langString(479) = "未能连线"

                langString(480) = "批盘员只能在公司内登录系统!"
                langString(481) = "由於阁下并非在公司登录系统, 所以不能更改或下盘."

                ' This block sits after 482's neighbours only by placement. Each index is written
                ' once, so moving the block changes nothing.
                langString(454) = "到价提示"

                langString(455) = "贮存盘"
                langString(456) = "买量"
                langString(457) = "沽量"
                langString(458) = "增入并储存"

                langString(459) = "相同贮存盘已存在!"

                langString(460) = "买量"
                langString(461) = "沽量"

                langString(462) = "相同止蚀盘已存在!"

                langString(482) = "更改密码"

                langString(483) = "登入名称"
                langString(484) = "旧密码"
                langString(485) = "新密码"
                langString(486) = "确定新密码"
                langString(487) = "确定"

                'Foreign Futures Global Market Data
                langString(488) = "外国期货价格"
                langString(489) = "买入"
                langString(490) = "沽出"

                'HotKey
                langString(491) = "基本设定"
                langString(492) = "合约"
                langString(493) = "预设数量"
                langString(494) = "户口"
                langString(495) = "设定全部热键"

                langString(496) = "市价买入後执行止赚或止蚀"
                langString(497) = "热键 - F1"
                langString(498) = "热键 - F2"
                langString(499) = "一. 市价买入盘"
                langString(500) = "价格 ="
                langString(501) = "二. 若上述市价盘成交後, 然後将会执行的止赚或止蚀盘"
                langString(502) = "沽出目标价 = 上述市价盘成交价"
                langString(503) = "沽出止蚀价 = 上述市价盘成交价"
                langString(504) = "止蚀目标价 = 沽出止蚀价"
                langString(505) = "自动以市价买入後执行止赚或止蚀"
                langString(506) = "若"
                langString(507) = "然後执行上述指令一和二"
                langString(508) = "增入自动以市价买入後执行止赚或止蚀"

                langString(509) = "市价沽出後执行止赚或止蚀"
                langString(510) = "热键 - F5"
                langString(511) = "热键 - F6"
                langString(512) = "三. 市价沽出盘"
                langString(513) = "价格 ="
                langString(514) = "四. 若上述市价盘成交後, 然後将会执行的止赚或止蚀盘"
                langString(515) = "买入目标价 = 上述市价盘成交价"
                langString(516) = "买入止蚀价 = 上述市价盘成交价"
                langString(517) = "止蚀目标价 = 买入止蚀价"
                langString(518) = "自动以市价沽出後执行止赚或止蚀"
                langString(519) = "若"
                langString(520) = "然後执行上述指令三和四"
                langString(521) = "增入自动以市价沽出後执行止赚或止蚀"

                'Login Form
                langString(522) = "登入名称"
                langString(523) = "密码"
                langString(524) = "更改密码"
                langString(525) = "登入"

                'User Defined Market Data
                langString(526) = "可供选择"
                langString(527) = "个人报价组合"
                langString(528) = "增加 >"
                langString(529) = "< 移除"
                langString(530) = "关闭"
                langString(531) = "<<< 全部移除"
                langString(532) = "代号"
                langString(533) = "月份"
                langString(534) = "年份"

                langString(535) = "期货"
                langString(536) = "认购期权"
                langString(537) = "认沽期权"
                langString(538) = "全部显示"
                langString(539) = "筛选"
                langString(540) = "认购期权"
                langString(541) = "认沽期权"

                'Message Form
                langString(542) = "资讯"

                'Amend Order Form
                langString(543) = "确定"
                langString(544) = "取消落盘"
                langString(545) = "合约"
                langString(546) = "价格"
                langString(547) = "种类"
                langString(548) = "买入/沽出"
                langString(549) = "原有数量"
                langString(550) = "新数量"
                langString(551) = "户口"
                langString(552) = "落盘编号 "
                langString(553) = "更改"
                langString(554) = "移除"

                'Order Confirmation Form
                langString(555) = "落盘核实"
                langString(556) = "合约"
                langString(557) = "种类"
                langString(558) = "价格"
                langString(559) = "数量"
                langString(560) = "户口"
                langString(561) = "户口名称"
                langString(562) = "按金"
                langString(563) = "确认"
                langString(564) = "取消"

                'Order Done Form
                langString(565) = "成交"
                langString(566) = "合约"
                langString(567) = "成交价"
                langString(568) = "数量"
                langString(569) = "户口"
                langString(570) = "电话"

                'Duplicate Order Warning Form
                langString(571) = "重覆下单指令警告"

                'Order Approval Form
                langString(572) = "落盘审批"
                langString(573) = "落盘"
                langString(574) = "落盘编号"
                langString(575) = "合约"
                langString(576) = "买入/沽出"
                langString(577) = "价格"
                langString(578) = "数量"
                langString(579) = "户口"

                'Search Account Form
                langString(580) = "户口代号"
                langString(581) = "名称"
                langString(582) = "经纪"

                'Account Information Form
                langString(583) = "可动用资金"
                langString(584) = "支票"
                langString(585) = "现金转帐"
                langString(586) = "现金结馀"
                langString(587) = "FPL"
                langString(588) = "可动用资金"
                langString(589) = "透支额"
                langString(590) = "按金倍数"
                langString(591) = "按金要求"
                langString(592) = "按金要求(所有盘)"

                'Approve Order Form
                langString(593) = "批准"
                langString(594) = "拒绝"
                langString(595) = "取消"

                'Print or Save To File Form
                langString(596) = "列印 及 贮存档案"
                langString(597) = "列印"
                langString(598) = "贮存档案"
                langString(599) = "确定"

                '----------------------------------------------------------------
                'Program Trading Form
                langString(600) = "程式买卖"
                langString(601) = "加入程式买卖指令"
                langString(602) = "程式名称"
                langString(603) = "注释"
                langString(604) = "合约"
                langString(605) = "找"
                langString(606) = "规则"
                langString(607) = "指令"
                langString(608) = "提示"
                langString(609) = "落盘 (需要确认)"
                langString(610) = "触发之後停用"
                langString(611) = "触发声音"

                langString(612) = "程式买卖内容"
                langString(613) = "取消"
                langString(614) = "确定"

                langString(615) = "规则 :  移动平均线"
                langString(616) = "当"
                langString(617) = "分钟 移动平均线"
                langString(618) = "穿"
                langString(619) = "分钟 移动平均线"
                langString(620) = "取消"
                langString(621) = "确定"

                langString(622) = "程式买卖"
                langString(623) = "技术指标提示"
                langString(624) = "编号"
                langString(625) = "名称"
                langString(626) = "触发次数"
                langString(627) = "上次触发时间"
                langString(628) = "状态"
                langString(629) = "使用"
                langString(630) = "加入新规则"
                langString(631) = "修改规则"
                langString(632) = "复制规则"
                langString(633) = "移除规则"

                langString(634) = "程式买卖内容"
                langString(635) = "程式买卖提示"
                langString(636) = "编号"
                langString(637) = "合约"
                langString(638) = "名称"
                langString(639) = "触发时间"
                langString(640) = "注释"
                langString(641) = "触发条件"

                langString(642) = "程式买卖寻找合约"
                langString(643) = "确定"
                langString(644) = "取消"

                langString(645) = "规则 :  随机指数"
                langString(646) = "%K 参数"
                langString(647) = "时间周期"
                langString(648) = "Slowing"
                langString(649) = "%D 参数"
                langString(650) = "时间周期"
                langString(651) = "方式"
                langString(652) = "简易"

                langString(653) = "买入信号"
                langString(654) = "%K 低於"
                langString(655) = "及"
                langString(656) = "%K 上穿 %D"

                langString(657) = "沽出信号"
                langString(658) = "%K 高於"
                langString(659) = "及"
                langString(660) = "%K 下穿 %D"

                langString(661) = "取消"
                langString(662) = "确定"

                langString(663) = "规则 :  数量"
                langString(664) = "当 数量"
                langString(665) = "穿"

                langString(666) = "取消"
                langString(667) = "确定"

                '------------------------------
                'Search Account Form
                langString(668) = "寻找户口"
                langString(669) = "确定"
                langString(670) = "取消"
                langString(671) = "户口 (港期)"
                langString(672) = "户口名称"
                langString(673) = "经纪编号"
                langString(674) = "状态"

                'Search Contract Form
                langString(675) = "寻找合约"
                langString(676) = "确定"
                langString(677) = "取消"
                langString(678) = "代号"
                langString(679) = "月份"
                langString(680) = "年份"
                langString(681) = "期货"
                langString(682) = "认购期权"
                langString(683) = "认沽期权"
                langString(684) = "全部显示"
                langString(685) = "筛选"
                langString(686) = "请选择一种合约, 或按 取消 键"

                'Stop Limit Form
                langString(687) = "止蚀盘"
                langString(688) = "止蚀盘到价通知"
                langString(689) = "目标价"
                langString(690) = "户口"
                langString(691) = "电话"
                langString(692) = "止蚀盘距离自动执行时间尚有"
                langString(693) = "秒"
                langString(694) = "合约"
                langString(695) = "价格"
                langString(696) = "数量"

                'Change Stop Limit Form
                langString(697) = "更改止蚀盘"
                langString(698) = "条件"
                langString(699) = "合约"
                langString(700) = "买/沽/成交 价"
                langString(701) = "比较"
                langString(702) = "目标价"
                langString(703) = "入盘"
                langString(704) = "户口"
                langString(705) = "合约"
                langString(706) = "价格"
                langString(707) = "数量"
                langString(708) = "买/沽"
                langString(709) = "考虑时间"
                langString(710) = "落盘"
                langString(711) = "更改"
                langString(712) = "移除"
                langString(713) = "关闭"

                'Change Stored Order Form
                langString(714) = "更改贮存盘"
                langString(715) = "入盘"
                langString(716) = "户口"
                langString(717) = "合约"
                langString(718) = "价格"
                langString(719) = "数量"
                langString(720) = "买入/沽出"
                langString(721) = "更改"
                langString(722) = "移除"
                langString(723) = "关闭"

                'System Message Form
                langString(724) = "系统讯息"
                langString(725) = "时间"

                langString(730) = "系统讯息"
                langString(731) = "时间"

                langString(732) = "确定"
                langString(733) = "户口 "
                langString(734) = " 暂时冻结."

                langString(735) = "外国期货不能以竞价盘下单 !"

                langString(736) = "户口(外期)"
                langString(737) = "外期仓底"
                langString(738) = "外期仓底"

                langString(739) = "市场"
                langString(740) = "合约"
                langString(741) = "月份"
                langString(742) = "年"
                langString(743) = "长仓"
                langString(744) = "短仓"
                langString(745) = "净仓"
                langString(746) = "买入价"
                langString(747) = "沽出价"
                langString(748) = "净价格"
                langString(749) = "货币"
                langString(750) = "转下结馀"
                langString(751) = "未实现盈亏"
                langString(752) = "资产结馀"
                langString(753) = "基本按金"
                langString(754) = "维持按金"
                langString(755) = "可用按金"

                langString(756) = "合约资料"

                langString(760) = "此用户: XXXXXX, 户口: [YYYYYY] 并没有外国期货户口!"
                langString(761) = "L/F"
                langString(762) = "等待取消"

                langString(763) = "预设市场组合"
                langString(764) = "个人报价组合"
                langString(765) = "显示"
                langString(766) = "设定"

                langString(767) = "阁下不能买卖外国期货"
                langString(768) = "港期"
                langString(769) = "外期"
                langString(770) = "阁下不能买卖香港期货"

                langString(771) = "合约 XXXXX 的价格为零, 你确定吗?"
                langString(772) = "本系统暂时只提供此期货合约之报价," + System.Environment.NewLine + "阁下如欲下单买卖此合约," + System.Environment.NewLine + "请联络客户主任或致电本公司24 小时落盘热线: 55500102"

                langString(773) = "其他系统"
                langString(774) = "PATS/ P-Trader/ PDA 用户如欲落盘, 请致电 5550 0102."
                langString(775) = "开设外国期货户口, 可享免费外国期货报价及交易系统, 详情请致电 (852) 5550 0102."

                langString(776) = "显示买卖力量棒"
                langString(777) = "使用滑鼠轮"
                langString(778) = "显示即时图表"
                langString(779) = "纪录全日成交"
                langString(780) = "代号"

                langString(781) = "点撃以显示已掛牌合约价格"
                langString(782) = "实时更新客户仓底"

                langString(783) = "仓底显示已调整小型期货/期权的损益点数"
                langString(784) = "全取消"
                langString(786) = "按金比率(所有盘)"
                langString(787) = "输入者"
                langString(791) = "详细市场交易: "
                langString(792) = "时间"
                langString(793) = "买入"
                langString(794) = "沽出"
                langString(795) = "成交价"
                langString(796) = "量"
                langString(797) = "储存"
                langString(798) = "重整"
                langString(799) = "你确定吗? 收市前重整会令系统变得缓慢!"

                langString(801) = "只能移除而不可更改「自动以市价沽出後执行止赚或止蚀」相关的止蚀盘!"
                langString(802) = "只能移除而不可更改「自动以市价沽出後执行止赚或止蚀」相关的止赚盘!"

                langString(806) = "二十口价位"
                langString(807) = "二十口价位"

                langString(808) = "选择合约"
                langString(809) = "盘数量"
                langString(810) = "合约数量"
                langString(811) = "买入价"
                langString(812) = "沽出价"
                langString(813) = "首二十口价位合约数量"

                langString(816) = "个人外国期货报价组合"
                langString(817) = "可供选择"
                langString(818) = "增加 >"
                langString(819) = "< 移除"
                langString(820) = "关闭"
                langString(821) = "<<< 全部移除"

                langString(822) = "市场"
                langString(823) = "全部显示"
                langString(824) = "筛选"

                langString(827) = "港期"
                langString(828) = "外期"

                langString(829) = "市场"
                langString(830) = "股票"

                langString(840) = "价值偏差警告值必须为 0 至 5% !"
                langString(841) = "市价偏差警告 (股票期货)"
                langString(842) = "新视窗显示"

                langString(843) = "即时恒生指数"
                langString(844) = "即时H股指数"

                langString(850) = "成交纪录"

                langString(851) = "合约"
                langString(852) = "成交价"
                langString(853) = "买量"
                langString(854) = "沽量"

                langString(855) = "24 小时循环报价"

                ' No statement after End Select touches the array. After a call with a known
                ' selector, every slot the branch assigned holds its text, and every other slot,
                ' the gaps included, stays Nothing.
                langString(856) = "AutoTrade 虚拟落盘平台"

        End Select
    End Sub
End Module
