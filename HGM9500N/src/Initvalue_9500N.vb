''' <summary>
''' Holds the factory default of every configuration block as a Public UShort array, one array per
''' block. SetInitvalue fills the arrays and wraps each one in a BigConfig with its start address,
''' element count and name.
''' </summary>
Module Initvalue_9500N

    ''' <summary>
    ''' The number in each declaration is the upper bound, not the length. Mains(44) holds 45
    ''' UShorts, and SetInitvalue passes 45 as its count.
    ''' </summary>
    Public InitValue_Config_Mains(44) As UShort
    ''' <summary>
    ''' Upper bound 22 gives 23 elements, the count later passed for Config_Timer. SetInitvalue
    ''' assigns every index from 0 to 22, so none keeps only its implicit starting zero.
    ''' </summary>
    Public InitValue_Config_Timer(22) As UShort
    ''' <summary>
    ''' Upper bound 66 gives 67 elements, matching count 67 for Config_Engine. Every index from 0 to
    ''' 66 gets an explicit assignment in SetInitvalue.
    ''' </summary>
    Public InitValue_Config_Engine(66) As UShort
    ''' <summary>
    ''' Upper bound 71 gives 72 elements. The last Generator group written in SetInitvalue ends
    ''' exactly on index 71, and the count passed for Config_Gen is 72, so adding a word means
    ''' raising both.
    ''' </summary>
    Public InitValue_Config_Gen(71) As UShort
    ''' <summary>
    ''' Upper bound 73 gives 74 elements, and count 74 is passed for Config_Load. The final
    ''' five-word group at 69 to 73 fills the array to its very end.
    ''' </summary>
    Public InitValue_Config_Load(73) As UShort
    ''' <summary>
    ''' Upper bound 7 gives 8 elements and count 8 for Config_Switch, the shortest block in this
    ''' module.
    ''' </summary>
    Public InitValue_Config_Switch(7) As UShort
    ''' <summary>
    ''' Upper bound 77 gives 78 elements, count 78 for Config_Module, and every index up to 77 is
    ''' assigned.
    ''' </summary>
    Public InitValue_Config_Module(77) As UShort
    ''' <summary>
    ''' Upper bound 81 gives 82 elements. Only five of them, indices 3, 7, 9, 13 and 17, receive
    ''' non-zero defaults. SetInitvalue still writes every other one as 0.
    ''' </summary>
    Public InitValue_Config_Start(81) As UShort
    ''' <summary>
    ''' 257 elements. The last 98, indices 159 to 256, are two back-to-back 49-word blocks laid out
    ''' like an expansion analogue channel.
    ''' </summary>
    Public InitValue_Config_Sensor(256) As UShort
    ''' <summary>
    ''' Fifteen blocks of 15 words gives 225 elements, so the upper bound is 224.
    ''' </summary>
    Public InitValue_Config_Input(224) As UShort
    ''' <summary>
    ''' Upper bound 185 gives 186 elements. Only indices up to 20 receive non-zero defaults, so the
    ''' 165 trailing words from 21 to 185 are all written as 0.
    ''' </summary>
    Public InitValue_Config_Output(185) As UShort
    ''' <summary>
    ''' Upper bound 12 gives 13 elements. Content1, Content2 and Content3 share this size, the count
    ''' 13 and the same default values, yet each is its own array.
    ''' </summary>
    Public InitValue_Config_Content1(12) As UShort
    Public InitValue_Config_Content2(12) As UShort
    Public InitValue_Config_Content3(12) As UShort
    ''' <summary>
    ''' Upper bound 169 gives 170 elements, count 170 for Config_Sync. Several runs in this block
    ''' repeat word for word, and each copy is assigned separately.
    ''' </summary>
    Public InitValue_Config_Sync(169) As UShort
    ''' <summary>
    ''' Two header words plus sixteen 15-word blocks gives 2 + 240 = 242 elements, so the upper
    ''' bound is 241.
    ''' </summary>
    Public InitValue_Config_EXPInput(241) As UShort
    ''' <summary>
    ''' Two header words plus sixteen pairs gives 2 + 32 = 34 elements, so the upper bound is 33.
    ''' </summary>
    Public InitValue_Config_EXPOutput(33) As UShort

    ''' <summary>
    ''' A two-word header plus eight 49-word channels gives 2 + 8 × 49 = 394 elements, so the upper
    ''' bound is 393.
    ''' </summary>
    Public InitValue_Config_EXPAIN8(393) As UShort
    ''' <summary>
    ''' Eight header words plus ten 49-word channels gives 8 + 490 = 498 elements, so the upper
    ''' bound is 497.
    ''' </summary>
    Public InitValue_Config_EXPAIN24_1(497) As UShort
    ''' <summary>
    ''' The same 498 words as EXPAIN24_1 plus 20 trailing words gives 518 elements, so the upper
    ''' bound is 517.
    ''' </summary>
    Public InitValue_Config_EXPAIN24_2(517) As UShort

    ''' <summary>
    ''' Sets every InitValue_Config_ element listed below, then replaces each BigConfig_ variable
    ''' with a new object. A reference to an earlier BigConfig kept elsewhere still points to that
    ''' earlier object. On the first call the explicit zero assignments change nothing, because
    ''' UShort elements start at 0. On a later call they reset any of these elements that other code
    ''' has written to the Public arrays since.
    ''' </summary>
    Public Sub SetInitvalue()

        '   MAINS
        InitValue_Config_Mains(0) = 0
        ' Mains index 1 holds 230 and index 2 holds 500. The same two values sit at Generator
        ' indices 2 and 4 and, each twice, at Content indices 3 to 6. Every array is assigned on
        ' its own, so changing one of these defaults leaves the others as they are.
        InitValue_Config_Mains(1) = 230
        InitValue_Config_Mains(2) = 500
        InitValue_Config_Mains(3) = 10
        InitValue_Config_Mains(4) = 5
        InitValue_Config_Mains(5) = 0
        ' Indices 6 and 7 both hold 100, as Generator indices 7 and 8 do.
        InitValue_Config_Mains(6) = 100
        InitValue_Config_Mains(7) = 100
        ' Indices 8 to 23 are four groups of four words, each ending in 5. Only the first two
        ' groups start with 1.
        InitValue_Config_Mains(8) = 1
        ' Within each group the middle pair differs by 40. 1200 to 1160 and 1140 to 1100 fall by
        ' 40, while 800 to 840 and 900 to 940 rise by 40.
        InitValue_Config_Mains(9) = 1200
        InitValue_Config_Mains(10) = 1160
        InitValue_Config_Mains(11) = 5
        InitValue_Config_Mains(12) = 1
        InitValue_Config_Mains(13) = 800
        InitValue_Config_Mains(14) = 840
        InitValue_Config_Mains(15) = 5
        InitValue_Config_Mains(16) = 0
        InitValue_Config_Mains(17) = 1140
        InitValue_Config_Mains(18) = 1100
        InitValue_Config_Mains(19) = 5
        InitValue_Config_Mains(20) = 0
        InitValue_Config_Mains(21) = 900
        InitValue_Config_Mains(22) = 940
        InitValue_Config_Mains(23) = 5
        ' Indices 24 to 28 read 1, 1, 0, 1, 20. From 29 to 43 the words fall into five triples,
        ' each 1, 1 and then 60, 900, 1100, 990 or 1010 in turn. Index 44, the upper bound, holds
        ' a lone 1.
        InitValue_Config_Mains(24) = 1
        InitValue_Config_Mains(25) = 1
        InitValue_Config_Mains(26) = 0
        InitValue_Config_Mains(27) = 1
        InitValue_Config_Mains(28) = 20
        InitValue_Config_Mains(29) = 1
        InitValue_Config_Mains(30) = 1
        InitValue_Config_Mains(31) = 60
        InitValue_Config_Mains(32) = 1
        InitValue_Config_Mains(33) = 1
        InitValue_Config_Mains(34) = 900
        InitValue_Config_Mains(35) = 1
        InitValue_Config_Mains(36) = 1
        InitValue_Config_Mains(37) = 1100
        InitValue_Config_Mains(38) = 1
        InitValue_Config_Mains(39) = 1
        ' 990 and 1010 lie 10 below and 10 above 1000. InitValue_Config_Sync holds 1010 then 1000
        ' at 115 and 116, and again at 118 and 119.
        InitValue_Config_Mains(40) = 990
        InitValue_Config_Mains(41) = 1
        InitValue_Config_Mains(42) = 1
        InitValue_Config_Mains(43) = 1010
        InitValue_Config_Mains(44) = 1

        '   TIMER
        InitValue_Config_Timer(0) = 5
        ' Timer indices 4, 5 and 6 all hold 10, and 9 holds 10 again. Index 7 repeats the 30 at
        ' index 1.
        InitValue_Config_Timer(1) = 30
        InitValue_Config_Timer(2) = 0
        InitValue_Config_Timer(3) = 8
        InitValue_Config_Timer(4) = 10
        InitValue_Config_Timer(5) = 10
        InitValue_Config_Timer(6) = 10
        InitValue_Config_Timer(7) = 30
        InitValue_Config_Timer(8) = 60
        InitValue_Config_Timer(9) = 10
        InitValue_Config_Timer(10) = 20
        ' Indices 11 to 18 are eight zeros in a row. Past index 10 only 19 and 22 are non-zero,
        ' holding 40 and 50, and 22 is the upper bound.
        InitValue_Config_Timer(11) = 0
        InitValue_Config_Timer(12) = 0
        InitValue_Config_Timer(13) = 0
        InitValue_Config_Timer(14) = 0
        InitValue_Config_Timer(15) = 0
        InitValue_Config_Timer(16) = 0
        InitValue_Config_Timer(17) = 0
        InitValue_Config_Timer(18) = 0
        InitValue_Config_Timer(19) = 40
        InitValue_Config_Timer(20) = 0
        InitValue_Config_Timer(21) = 0
        InitValue_Config_Timer(22) = 50

        '   ENGINE
        InitValue_Config_Engine(0) = 0
        ' Engine index 2 holds 1500, the value also stored at Content index 7 in all three Content
        ' arrays. Index 3 holds 900, which Generator uses at 3 and 5.
        InitValue_Config_Engine(1) = 118
        InitValue_Config_Engine(2) = 1500
        InitValue_Config_Engine(3) = 900
        InitValue_Config_Engine(4) = 5
        InitValue_Config_Engine(5) = 7
        ' Indices 6 to 15 match Generator 29 to 38 word for word. Indices 16 to 25 match Generator
        ' 19 to 28 except for 860, 900 in place of 840, 860.
        InitValue_Config_Engine(6) = 1
        InitValue_Config_Engine(7) = 1140
        InitValue_Config_Engine(8) = 1120
        InitValue_Config_Engine(9) = 2
        InitValue_Config_Engine(10) = 7
        InitValue_Config_Engine(11) = 1
        InitValue_Config_Engine(12) = 1100
        InitValue_Config_Engine(13) = 1080
        InitValue_Config_Engine(14) = 5
        InitValue_Config_Engine(15) = 1
        InitValue_Config_Engine(16) = 1
        InitValue_Config_Engine(17) = 800
        InitValue_Config_Engine(18) = 820
        InitValue_Config_Engine(19) = 3
        InitValue_Config_Engine(20) = 7
        InitValue_Config_Engine(21) = 1
        InitValue_Config_Engine(22) = 860
        InitValue_Config_Engine(23) = 900
        InitValue_Config_Engine(24) = 5
        InitValue_Config_Engine(25) = 1
        ' Index 26 holds 240, the same as indices 54 and 55. It sits between the two ten-word runs
        ' that mirror Generator and the four five-word groups that start at 27.
        InitValue_Config_Engine(26) = 240
        ' Four five-word groups run from 27 to 46. Two use 1200, 1150 and two use 850, 900, and in
        ' each pair the group with outer words 1 comes before the one with outer words 0.
        InitValue_Config_Engine(27) = 1
        InitValue_Config_Engine(28) = 1200
        InitValue_Config_Engine(29) = 1150
        InitValue_Config_Engine(30) = 60
        InitValue_Config_Engine(31) = 1
        InitValue_Config_Engine(32) = 0
        InitValue_Config_Engine(33) = 1200
        InitValue_Config_Engine(34) = 1150
        InitValue_Config_Engine(35) = 60
        InitValue_Config_Engine(36) = 0
        InitValue_Config_Engine(37) = 1
        InitValue_Config_Engine(38) = 850
        InitValue_Config_Engine(39) = 900
        InitValue_Config_Engine(40) = 60
        InitValue_Config_Engine(41) = 1
        InitValue_Config_Engine(42) = 0
        InitValue_Config_Engine(43) = 850
        InitValue_Config_Engine(44) = 900
        InitValue_Config_Engine(45) = 60
        InitValue_Config_Engine(46) = 0
        ' After the four groups end at 46, the words up to the upper bound 66 are single settings
        ' with no repeated group shape. They open with 1, 80, 100, 10, 1, 3, 2, then 240, 240, 200
        ' at 54 to 56.
        InitValue_Config_Engine(47) = 1
        InitValue_Config_Engine(48) = 80
        InitValue_Config_Engine(49) = 100
        InitValue_Config_Engine(50) = 10
        InitValue_Config_Engine(51) = 1
        InitValue_Config_Engine(52) = 3
        InitValue_Config_Engine(53) = 2
        InitValue_Config_Engine(54) = 240
        InitValue_Config_Engine(55) = 240
        InitValue_Config_Engine(56) = 200
        InitValue_Config_Engine(57) = 1
        InitValue_Config_Engine(58) = 7
        ' Indices 59 to 64 are all 1 except 61, which holds 0. Indices 65 and 66 close the array
        ' with 750 and 10.
        InitValue_Config_Engine(59) = 1
        InitValue_Config_Engine(60) = 1
        InitValue_Config_Engine(61) = 0
        InitValue_Config_Engine(62) = 1
        InitValue_Config_Engine(63) = 1
        InitValue_Config_Engine(64) = 1
        InitValue_Config_Engine(65) = 750
        InitValue_Config_Engine(66) = 10

        '   GENERATOR
        InitValue_Config_Gen(0) = 0
        ' Indices 3 and 5 both hold 900, the value Engine holds at 3. Indices 7 and 8 hold 100, as
        ' Mains 6 and 7 do.
        InitValue_Config_Gen(1) = 4
        InitValue_Config_Gen(2) = 230
        InitValue_Config_Gen(3) = 900
        InitValue_Config_Gen(4) = 500
        InitValue_Config_Gen(5) = 900
        InitValue_Config_Gen(6) = 0
        InitValue_Config_Gen(7) = 100
        InitValue_Config_Gen(8) = 100
        ' From 9 to 28 the words form four five-word groups starting at 9, 14, 19 and 24. The
        ' first two groups have falling middle pairs (1200 to 1180, 1100 to 1080) and the last two
        ' rising ones (800 to 820, 840 to 860), always by 20. The fourth word alternates 3, 5, 3,
        ' 5 and the last word 7, 1, 7, 1.
        InitValue_Config_Gen(9) = 1
        InitValue_Config_Gen(10) = 1200
        InitValue_Config_Gen(11) = 1180
        InitValue_Config_Gen(12) = 3
        InitValue_Config_Gen(13) = 7
        InitValue_Config_Gen(14) = 1
        InitValue_Config_Gen(15) = 1100
        InitValue_Config_Gen(16) = 1080
        InitValue_Config_Gen(17) = 5
        InitValue_Config_Gen(18) = 1
        InitValue_Config_Gen(19) = 1
        InitValue_Config_Gen(20) = 800
        InitValue_Config_Gen(21) = 820
        InitValue_Config_Gen(22) = 3
        InitValue_Config_Gen(23) = 7
        InitValue_Config_Gen(24) = 1
        InitValue_Config_Gen(25) = 840
        InitValue_Config_Gen(26) = 860
        InitValue_Config_Gen(27) = 5
        InitValue_Config_Gen(28) = 1
        ' Indices 29 to 48 repeat the values of 9 to 28. Only the words at 30, 31, 32 differ:
        ' 1140, 1120, 2 against 1200, 1180, 3.
        InitValue_Config_Gen(29) = 1
        InitValue_Config_Gen(30) = 1140
        InitValue_Config_Gen(31) = 1120
        InitValue_Config_Gen(32) = 2
        InitValue_Config_Gen(33) = 7
        InitValue_Config_Gen(34) = 1
        InitValue_Config_Gen(35) = 1100
        InitValue_Config_Gen(36) = 1080
        InitValue_Config_Gen(37) = 5
        InitValue_Config_Gen(38) = 1
        InitValue_Config_Gen(39) = 1
        InitValue_Config_Gen(40) = 800
        InitValue_Config_Gen(41) = 820
        InitValue_Config_Gen(42) = 3
        InitValue_Config_Gen(43) = 7
        InitValue_Config_Gen(44) = 1
        InitValue_Config_Gen(45) = 840
        InitValue_Config_Gen(46) = 860
        InitValue_Config_Gen(47) = 5
        InitValue_Config_Gen(48) = 1
        ' Indices 49 to 51 read 1, 1, 0. They sit between the repeated twenty-word run and the
        ' four groups that start at 52.
        InitValue_Config_Gen(49) = 1
        InitValue_Config_Gen(50) = 1
        InitValue_Config_Gen(51) = 0
        ' Four five-word groups run from 52 to 71, each with 100, 50, 5 in the middle. Only the
        ' first group has its outer words set to 1, and the last group ends at 71, the upper
        ' bound.
        InitValue_Config_Gen(52) = 1
        InitValue_Config_Gen(53) = 100
        InitValue_Config_Gen(54) = 50
        InitValue_Config_Gen(55) = 5
        InitValue_Config_Gen(56) = 1
        InitValue_Config_Gen(57) = 0
        InitValue_Config_Gen(58) = 100
        InitValue_Config_Gen(59) = 50
        InitValue_Config_Gen(60) = 5
        InitValue_Config_Gen(61) = 0
        InitValue_Config_Gen(62) = 0
        InitValue_Config_Gen(63) = 100
        InitValue_Config_Gen(64) = 50
        InitValue_Config_Gen(65) = 5
        InitValue_Config_Gen(66) = 0
        InitValue_Config_Gen(67) = 0
        InitValue_Config_Gen(68) = 100
        InitValue_Config_Gen(69) = 50
        InitValue_Config_Gen(70) = 5
        InitValue_Config_Gen(71) = 0

        '   LOAD
        InitValue_Config_Load(0) = 500
        ' Indices 0 to 3 read 500, 500, 276, 210. Content indices 8 to 10 hold 500, 276, 210, the
        ' last three of these.
        InitValue_Config_Load(1) = 500
        InitValue_Config_Load(2) = 276
        InitValue_Config_Load(3) = 210
        ' Indices 4 to 13 repeat Generator 9 to 18 word for word except index 8, which holds 6
        ' where Generator index 13 holds 7. Editing the Generator copy does not reach this one.
        InitValue_Config_Load(4) = 1
        InitValue_Config_Load(5) = 1200
        InitValue_Config_Load(6) = 1180
        InitValue_Config_Load(7) = 3
        InitValue_Config_Load(8) = 6
        InitValue_Config_Load(9) = 1
        InitValue_Config_Load(10) = 1100
        InitValue_Config_Load(11) = 1080
        InitValue_Config_Load(12) = 5
        InitValue_Config_Load(13) = 1
        ' The groups at 14 and 19 share the middle words 200, 180 and the fourth word 5. The group
        ' at 14 has outer words 1 and the one at 19 has outer words 0, and 24 to 33 repeat this
        ' pair once more.
        InitValue_Config_Load(14) = 1
        InitValue_Config_Load(15) = 200
        InitValue_Config_Load(16) = 180
        InitValue_Config_Load(17) = 5
        InitValue_Config_Load(18) = 1
        InitValue_Config_Load(19) = 0
        InitValue_Config_Load(20) = 200
        InitValue_Config_Load(21) = 180
        InitValue_Config_Load(22) = 5
        InitValue_Config_Load(23) = 0
        InitValue_Config_Load(24) = 1
        InitValue_Config_Load(25) = 200
        InitValue_Config_Load(26) = 180
        InitValue_Config_Load(27) = 5
        InitValue_Config_Load(28) = 1
        InitValue_Config_Load(29) = 0
        InitValue_Config_Load(30) = 200
        InitValue_Config_Load(31) = 180
        InitValue_Config_Load(32) = 5
        InitValue_Config_Load(33) = 0
        ' The groups at 34 and 39 appear only once each. Their middle pairs, 100 to 80 and 50 to
        ' 30, both fall by 20, and their last words are 7 and 1, the same alternation the
        ' Generator groups show.
        InitValue_Config_Load(34) = 1
        InitValue_Config_Load(35) = 100
        InitValue_Config_Load(36) = 80
        InitValue_Config_Load(37) = 3
        InitValue_Config_Load(38) = 7
        InitValue_Config_Load(39) = 1
        InitValue_Config_Load(40) = 50
        InitValue_Config_Load(41) = 30
        InitValue_Config_Load(42) = 5
        InitValue_Config_Load(43) = 1
        ' Indices 44 to 63 are a word-for-word copy of 4 to 23, and 24 to 33 repeat 14 to 23. Each
        ' copy is assigned separately.
        InitValue_Config_Load(44) = 1
        InitValue_Config_Load(45) = 1200
        InitValue_Config_Load(46) = 1180
        InitValue_Config_Load(47) = 3
        InitValue_Config_Load(48) = 6
        InitValue_Config_Load(49) = 1
        InitValue_Config_Load(50) = 1100
        InitValue_Config_Load(51) = 1080
        InitValue_Config_Load(52) = 5
        InitValue_Config_Load(53) = 1
        InitValue_Config_Load(54) = 1
        InitValue_Config_Load(55) = 200
        InitValue_Config_Load(56) = 180
        InitValue_Config_Load(57) = 5
        InitValue_Config_Load(58) = 1
        InitValue_Config_Load(59) = 0
        InitValue_Config_Load(60) = 200
        InitValue_Config_Load(61) = 180
        InitValue_Config_Load(62) = 5
        InitValue_Config_Load(63) = 0
        ' Two five-word groups with 70, 75 in the middle end at 73, the upper bound. Only the
        ' first has its outer words set to 1.
        InitValue_Config_Load(64) = 1
        InitValue_Config_Load(65) = 70
        InitValue_Config_Load(66) = 75
        InitValue_Config_Load(67) = 5
        InitValue_Config_Load(68) = 1
        InitValue_Config_Load(69) = 0
        InitValue_Config_Load(70) = 70
        InitValue_Config_Load(71) = 75
        InitValue_Config_Load(72) = 5
        InitValue_Config_Load(73) = 0

        '   SWITCH
        InitValue_Config_Switch(0) = 5
        ' Switch indices 1 and 3 both hold 50, 4 and 5 are 0, and 6 and 7, the last two words, are
        ' 1.
        InitValue_Config_Switch(1) = 50
        InitValue_Config_Switch(2) = 30
        InitValue_Config_Switch(3) = 50
        InitValue_Config_Switch(4) = 0
        InitValue_Config_Switch(5) = 0
        InitValue_Config_Switch(6) = 1
        InitValue_Config_Switch(7) = 1

        '   MODULE
        InitValue_Config_Module(0) = 0
        ' Module indices 1 and 10 hold 1, index 3 holds 318 and index 12 holds 8. Every other word
        ' from 0 to 11 is 0.
        InitValue_Config_Module(1) = 1
        InitValue_Config_Module(2) = 0
        InitValue_Config_Module(3) = 318
        InitValue_Config_Module(4) = 0
        InitValue_Config_Module(5) = 0
        InitValue_Config_Module(6) = 0
        InitValue_Config_Module(7) = 0
        InitValue_Config_Module(8) = 0
        InitValue_Config_Module(9) = 0
        InitValue_Config_Module(10) = 1
        InitValue_Config_Module(11) = 0
        InitValue_Config_Module(12) = 8
        InitValue_Config_Module(13) = 220
        InitValue_Config_Module(14) = 153
        InitValue_Config_Module(15) = 192
        InitValue_Config_Module(16) = 150
        InitValue_Config_Module(17) = 192
        InitValue_Config_Module(18) = 168
        InitValue_Config_Module(19) = 0
        InitValue_Config_Module(20) = 144
        InitValue_Config_Module(21) = 255
        InitValue_Config_Module(22) = 255
        InitValue_Config_Module(23) = 255
        InitValue_Config_Module(24) = 0
        ' Indices 25 to 28 and 29 to 32 hold the same four values, each assigned separately, so an
        ' edit to one run leaves the other unchanged.
        InitValue_Config_Module(25) = 192
        InitValue_Config_Module(26) = 168
        InitValue_Config_Module(27) = 0
        InitValue_Config_Module(28) = 1
        InitValue_Config_Module(29) = 192
        InitValue_Config_Module(30) = 168
        InitValue_Config_Module(31) = 0
        InitValue_Config_Module(32) = 1
        ' Indices 33 to 59 are twenty-seven consecutive zeros, the longest zero run in Module.
        InitValue_Config_Module(33) = 0
        InitValue_Config_Module(34) = 0
        InitValue_Config_Module(35) = 0
        InitValue_Config_Module(36) = 0
        InitValue_Config_Module(37) = 0
        InitValue_Config_Module(38) = 0
        InitValue_Config_Module(39) = 0
        InitValue_Config_Module(40) = 0
        InitValue_Config_Module(41) = 0
        InitValue_Config_Module(42) = 0
        InitValue_Config_Module(43) = 0
        InitValue_Config_Module(44) = 0
        InitValue_Config_Module(45) = 0
        InitValue_Config_Module(46) = 0
        InitValue_Config_Module(47) = 0
        InitValue_Config_Module(48) = 0
        InitValue_Config_Module(49) = 0
        InitValue_Config_Module(50) = 0
        InitValue_Config_Module(51) = 0
        InitValue_Config_Module(52) = 0
        InitValue_Config_Module(53) = 0
        InitValue_Config_Module(54) = 0
        InitValue_Config_Module(55) = 0
        InitValue_Config_Module(56) = 0
        InitValue_Config_Module(57) = 0
        InitValue_Config_Module(58) = 0
        InitValue_Config_Module(59) = 0
        ' Index 60 holds 300. From 63 to 70 the triples at 64 to 66 and at 68 to 70 are both 4, 0,
        ' 2, with 3 at 63 and 10 at 67 in front of them.
        InitValue_Config_Module(60) = 300
        InitValue_Config_Module(61) = 0
        InitValue_Config_Module(62) = 0
        InitValue_Config_Module(63) = 3
        InitValue_Config_Module(64) = 4
        InitValue_Config_Module(65) = 0
        InitValue_Config_Module(66) = 2
        InitValue_Config_Module(67) = 10
        InitValue_Config_Module(68) = 4
        InitValue_Config_Module(69) = 0
        InitValue_Config_Module(70) = 2
        InitValue_Config_Module(71) = 0
        InitValue_Config_Module(72) = 1
        InitValue_Config_Module(73) = 0
        InitValue_Config_Module(74) = 0
        InitValue_Config_Module(75) = 0
        InitValue_Config_Module(76) = 0
        ' Index 77, the upper bound, holds 10, the same value as 67. Index 72 holds 1 and 73 to 76
        ' are zero.
        InitValue_Config_Module(77) = 10

        '   START
        InitValue_Config_Start(0) = 0
        InitValue_Config_Start(1) = 0
        InitValue_Config_Start(2) = 0
        ' Start indices 3 and 13 both hold 1, and 7 and 17 both hold 30, ten places apart. Index 9
        ' holds another 30 with no partner at 19.
        InitValue_Config_Start(3) = 1
        InitValue_Config_Start(4) = 0
        InitValue_Config_Start(5) = 0
        InitValue_Config_Start(6) = 0
        InitValue_Config_Start(7) = 30
        InitValue_Config_Start(8) = 0
        InitValue_Config_Start(9) = 30
        InitValue_Config_Start(10) = 0
        InitValue_Config_Start(11) = 0
        InitValue_Config_Start(12) = 0
        InitValue_Config_Start(13) = 1
        InitValue_Config_Start(14) = 0
        InitValue_Config_Start(15) = 0
        InitValue_Config_Start(16) = 0
        InitValue_Config_Start(17) = 30
        ' From 18 to 81, the upper bound, all sixty-four words are written as 0.
        InitValue_Config_Start(18) = 0
        InitValue_Config_Start(19) = 0
        InitValue_Config_Start(20) = 0
        InitValue_Config_Start(21) = 0
        InitValue_Config_Start(22) = 0
        InitValue_Config_Start(23) = 0
        InitValue_Config_Start(24) = 0
        InitValue_Config_Start(25) = 0
        InitValue_Config_Start(26) = 0
        InitValue_Config_Start(27) = 0
        InitValue_Config_Start(28) = 0
        InitValue_Config_Start(29) = 0
        InitValue_Config_Start(30) = 0
        InitValue_Config_Start(31) = 0
        InitValue_Config_Start(32) = 0
        InitValue_Config_Start(33) = 0
        InitValue_Config_Start(34) = 0
        InitValue_Config_Start(35) = 0
        InitValue_Config_Start(36) = 0
        InitValue_Config_Start(37) = 0
        InitValue_Config_Start(38) = 0
        InitValue_Config_Start(39) = 0
        InitValue_Config_Start(40) = 0
        InitValue_Config_Start(41) = 0
        InitValue_Config_Start(42) = 0
        InitValue_Config_Start(43) = 0
        InitValue_Config_Start(44) = 0
        InitValue_Config_Start(45) = 0
        InitValue_Config_Start(46) = 0
        InitValue_Config_Start(47) = 0
        InitValue_Config_Start(48) = 0
        InitValue_Config_Start(49) = 0
        InitValue_Config_Start(50) = 0
        InitValue_Config_Start(51) = 0
        InitValue_Config_Start(52) = 0
        InitValue_Config_Start(53) = 0
        InitValue_Config_Start(54) = 0
        InitValue_Config_Start(55) = 0
        InitValue_Config_Start(56) = 0
        InitValue_Config_Start(57) = 0
        InitValue_Config_Start(58) = 0
        InitValue_Config_Start(59) = 0
        InitValue_Config_Start(60) = 0
        InitValue_Config_Start(61) = 0
        InitValue_Config_Start(62) = 0
        InitValue_Config_Start(63) = 0
        InitValue_Config_Start(64) = 0
        InitValue_Config_Start(65) = 0
        InitValue_Config_Start(66) = 0
        InitValue_Config_Start(67) = 0
        InitValue_Config_Start(68) = 0
        InitValue_Config_Start(69) = 0
        InitValue_Config_Start(70) = 0
        InitValue_Config_Start(71) = 0
        InitValue_Config_Start(72) = 0
        InitValue_Config_Start(73) = 0
        InitValue_Config_Start(74) = 0
        InitValue_Config_Start(75) = 0
        InitValue_Config_Start(76) = 0
        InitValue_Config_Start(77) = 0
        InitValue_Config_Start(78) = 0
        InitValue_Config_Start(79) = 0
        InitValue_Config_Start(80) = 0
        InitValue_Config_Start(81) = 0

        '   SENSOR
        InitValue_Config_Sensor(0) = 1
        ' Indices 0 to 48 form a 49-word block with the same offsets as an expansion analogue
        ' channel: three header words, five-word groups starting at 3, 8, 13 and 18, a
        ' sixteen-word run at 23 and zeros from 39 to 48. Blocks laid out the same way sit at 57
        ' to 105 and 106 to 154, and their first words are 1, 2 and 3 in order.
        InitValue_Config_Sensor(1) = 8
        InitValue_Config_Sensor(2) = 1
        ' The first two groups, 1, 98, 96, 3, 7 and 1, 95, 93, 5, 1, have middle pairs that fall
        ' by 2. The groups at 13 to 17 and 18 to 22 are identical, both 0, 70, 75, 5, 1.
        InitValue_Config_Sensor(3) = 1
        InitValue_Config_Sensor(4) = 98
        InitValue_Config_Sensor(5) = 96
        InitValue_Config_Sensor(6) = 3
        InitValue_Config_Sensor(7) = 7
        InitValue_Config_Sensor(8) = 1
        InitValue_Config_Sensor(9) = 95
        InitValue_Config_Sensor(10) = 93
        InitValue_Config_Sensor(11) = 5
        InitValue_Config_Sensor(12) = 1
        InitValue_Config_Sensor(13) = 0
        InitValue_Config_Sensor(14) = 70
        InitValue_Config_Sensor(15) = 75
        InitValue_Config_Sensor(16) = 5
        InitValue_Config_Sensor(17) = 1
        InitValue_Config_Sensor(18) = 0
        InitValue_Config_Sensor(19) = 70
        InitValue_Config_Sensor(20) = 75
        InitValue_Config_Sensor(21) = 5
        InitValue_Config_Sensor(22) = 1
        ' Indices 23 to 38 carry the same 16 values as 182 to 197. The run from 24 to 38 also
        ' recurs in every expansion analogue channel.
        InitValue_Config_Sensor(23) = 0
        ' The sixteen-word run climbs from 0 through 21, 28, 39, 56, 116 and 258 to a peak of 300
        ' at index 30, then falls by steps to 20 at index 38. The same sequence sits at offset 23
        ' of every 49-word block that uses it.
        InitValue_Config_Sensor(24) = 21
        InitValue_Config_Sensor(25) = 28
        InitValue_Config_Sensor(26) = 39
        InitValue_Config_Sensor(27) = 56
        InitValue_Config_Sensor(28) = 116
        InitValue_Config_Sensor(29) = 258
        InitValue_Config_Sensor(30) = 300
        InitValue_Config_Sensor(31) = 140
        InitValue_Config_Sensor(32) = 110
        InitValue_Config_Sensor(33) = 100
        InitValue_Config_Sensor(34) = 90
        InitValue_Config_Sensor(35) = 80
        InitValue_Config_Sensor(36) = 60
        InitValue_Config_Sensor(37) = 40
        InitValue_Config_Sensor(38) = 20
        InitValue_Config_Sensor(39) = 0
        ' Indices 39 to 48 are the ten zero words at offsets 39 to 48 of the first block. Index 49
        ' is also zero but lies outside it.
        InitValue_Config_Sensor(40) = 0
        InitValue_Config_Sensor(41) = 0
        InitValue_Config_Sensor(42) = 0
        InitValue_Config_Sensor(43) = 0
        InitValue_Config_Sensor(44) = 0
        InitValue_Config_Sensor(45) = 0
        InitValue_Config_Sensor(46) = 0
        InitValue_Config_Sensor(47) = 0
        InitValue_Config_Sensor(48) = 0
        InitValue_Config_Sensor(49) = 0
        ' Indices 49 to 56 sit between the first and second 49-word blocks and belong to neither.
        ' The values 50, 55, 60 rise by 5, and after a zero at 53 the values 80, 75, 60 fall.
        InitValue_Config_Sensor(50) = 50
        InitValue_Config_Sensor(51) = 55
        InitValue_Config_Sensor(52) = 60
        InitValue_Config_Sensor(53) = 0
        InitValue_Config_Sensor(54) = 80
        InitValue_Config_Sensor(55) = 75
        InitValue_Config_Sensor(56) = 60
        ' Index 57 opens the second 49-word block, which runs to 105. Its header is 2, 8, 1
        ' against 1, 8, 1 at index 0. Its first two five-word groups, indices 60 to 69, are all
        ' zero, unlike the first block.
        InitValue_Config_Sensor(57) = 2
        InitValue_Config_Sensor(58) = 8
        InitValue_Config_Sensor(59) = 1
        InitValue_Config_Sensor(60) = 0
        InitValue_Config_Sensor(61) = 0
        InitValue_Config_Sensor(62) = 0
        InitValue_Config_Sensor(63) = 0
        InitValue_Config_Sensor(64) = 0
        InitValue_Config_Sensor(65) = 0
        InitValue_Config_Sensor(66) = 0
        InitValue_Config_Sensor(67) = 0
        InitValue_Config_Sensor(68) = 0
        InitValue_Config_Sensor(69) = 0
        ' The groups 70 to 74 and 75 to 79 sit at offsets 13 and 18 of the second block. Their
        ' middle pairs both rise by 14, 103 to 117 and 124 to 138, and their last words are 7 then
        ' 1.
        InitValue_Config_Sensor(70) = 1
        InitValue_Config_Sensor(71) = 103
        InitValue_Config_Sensor(72) = 117
        InitValue_Config_Sensor(73) = 2
        InitValue_Config_Sensor(74) = 7
        InitValue_Config_Sensor(75) = 1
        InitValue_Config_Sensor(76) = 124
        InitValue_Config_Sensor(77) = 138
        InitValue_Config_Sensor(78) = 5
        InitValue_Config_Sensor(79) = 1
        ' The eight values at 80 to 87 and the eight at 88 to 95 each run in non-decreasing order.
        ' The runs at 129 to 136 and 137 to 144 do the same.
        InitValue_Config_Sensor(80) = 15
        InitValue_Config_Sensor(81) = 30
        InitValue_Config_Sensor(82) = 50
        InitValue_Config_Sensor(83) = 86
        InitValue_Config_Sensor(84) = 100
        InitValue_Config_Sensor(85) = 132
        InitValue_Config_Sensor(86) = 168
        InitValue_Config_Sensor(87) = 200
        InitValue_Config_Sensor(88) = 0
        InitValue_Config_Sensor(89) = 100
        InitValue_Config_Sensor(90) = 200
        InitValue_Config_Sensor(91) = 400
        InitValue_Config_Sensor(92) = 500
        InitValue_Config_Sensor(93) = 700
        InitValue_Config_Sensor(94) = 1000
        InitValue_Config_Sensor(95) = 1000
        ' Indices 96 to 105 are the ten zero words that close the second block at offsets 39 to
        ' 48, matching 39 to 48 in the first.
        InitValue_Config_Sensor(96) = 0
        InitValue_Config_Sensor(97) = 0
        InitValue_Config_Sensor(98) = 0
        InitValue_Config_Sensor(99) = 0
        InitValue_Config_Sensor(100) = 0
        InitValue_Config_Sensor(101) = 0
        InitValue_Config_Sensor(102) = 0
        InitValue_Config_Sensor(103) = 0
        InitValue_Config_Sensor(104) = 0
        InitValue_Config_Sensor(105) = 0
        ' Index 106 opens the third 49-word block, which runs to 154, with the header 3, 0, 0.
        ' Offsets 3 to 12, indices 109 to 118, are zero, as in the second block.
        InitValue_Config_Sensor(106) = 3
        InitValue_Config_Sensor(107) = 0
        InitValue_Config_Sensor(108) = 0
        InitValue_Config_Sensor(109) = 0
        InitValue_Config_Sensor(110) = 0
        InitValue_Config_Sensor(111) = 0
        InitValue_Config_Sensor(112) = 0
        InitValue_Config_Sensor(113) = 0
        InitValue_Config_Sensor(114) = 0
        InitValue_Config_Sensor(115) = 0
        InitValue_Config_Sensor(116) = 0
        InitValue_Config_Sensor(117) = 0
        InitValue_Config_Sensor(118) = 0
        ' The groups at 119 and 124 are offsets 13 and 18 of the third block. 1, 0, 5, 5, 7 ends
        ' in 7 and 1, 10, 15, 5, 1 ends in 1, the same alternation the second block and the
        ' channel copies show at these offsets.
        InitValue_Config_Sensor(119) = 1
        InitValue_Config_Sensor(120) = 0
        InitValue_Config_Sensor(121) = 5
        InitValue_Config_Sensor(122) = 5
        InitValue_Config_Sensor(123) = 7
        InitValue_Config_Sensor(124) = 1
        InitValue_Config_Sensor(125) = 10
        InitValue_Config_Sensor(126) = 15
        InitValue_Config_Sensor(127) = 5
        InitValue_Config_Sensor(128) = 1
        InitValue_Config_Sensor(129) = 0
        InitValue_Config_Sensor(130) = 20
        InitValue_Config_Sensor(131) = 40
        InitValue_Config_Sensor(132) = 80
        InitValue_Config_Sensor(133) = 100
        InitValue_Config_Sensor(134) = 120
        InitValue_Config_Sensor(135) = 160
        InitValue_Config_Sensor(136) = 200
        InitValue_Config_Sensor(137) = 0
        InitValue_Config_Sensor(138) = 10
        InitValue_Config_Sensor(139) = 20
        InitValue_Config_Sensor(140) = 40
        InitValue_Config_Sensor(141) = 50
        InitValue_Config_Sensor(142) = 60
        InitValue_Config_Sensor(143) = 80
        InitValue_Config_Sensor(144) = 100
        ' Indices 145 to 154 are the ten closing zeros of the third block, because 106 + 48 = 154.
        ' Index 155 is also zero, but it lies past that end and opens the four words 155 to 158,
        ' which come before the channel copies start at 159.
        InitValue_Config_Sensor(145) = 0
        InitValue_Config_Sensor(146) = 0
        InitValue_Config_Sensor(147) = 0
        InitValue_Config_Sensor(148) = 0
        InitValue_Config_Sensor(149) = 0
        InitValue_Config_Sensor(150) = 0
        InitValue_Config_Sensor(151) = 0
        InitValue_Config_Sensor(152) = 0
        InitValue_Config_Sensor(153) = 0
        InitValue_Config_Sensor(154) = 0
        InitValue_Config_Sensor(155) = 0
        ' Indices 156 to 158 hold 10, 80, 60. The same 80 and 60 close the gap words 54 to 56,
        ' where 75 stands between them.
        InitValue_Config_Sensor(156) = 10
        InitValue_Config_Sensor(157) = 80
        InitValue_Config_Sensor(158) = 60
        ' Indices 159 to 207 hold the same 49 values as each expansion analogue channel. Indices
        ' 208 to 256 repeat them once more.
        InitValue_Config_Sensor(159) = 0
        ' In this channel copy the header words 159 to 161 are zero, and offsets 3 to 7 read 0,
        ' 100, 90, 5, 7. In the groups at offsets 3 and 8 the middle pair falls by 10 (100 to 90,
        ' 90 to 80). In the groups at 13 and 18 it rises by 10 (10 to 20, 20 to 30).
        InitValue_Config_Sensor(160) = 0
        InitValue_Config_Sensor(161) = 0
        InitValue_Config_Sensor(162) = 0
        InitValue_Config_Sensor(163) = 100
        InitValue_Config_Sensor(164) = 90
        InitValue_Config_Sensor(165) = 5
        InitValue_Config_Sensor(166) = 7
        InitValue_Config_Sensor(167) = 0
        InitValue_Config_Sensor(168) = 90
        InitValue_Config_Sensor(169) = 80
        InitValue_Config_Sensor(170) = 5
        InitValue_Config_Sensor(171) = 1
        InitValue_Config_Sensor(172) = 0
        InitValue_Config_Sensor(173) = 10
        InitValue_Config_Sensor(174) = 20
        InitValue_Config_Sensor(175) = 5
        InitValue_Config_Sensor(176) = 7
        InitValue_Config_Sensor(177) = 0
        InitValue_Config_Sensor(178) = 20
        InitValue_Config_Sensor(179) = 30
        InitValue_Config_Sensor(180) = 5
        InitValue_Config_Sensor(181) = 1
        InitValue_Config_Sensor(182) = 0
        ' The run at offsets 23 to 38 equals Sensor 23 to 38. With the ten zeros after it, this
        ' copy and the first block therefore agree from offset 23 to offset 48, though their
        ' groups at offsets 3 to 22 differ.
        InitValue_Config_Sensor(183) = 21
        InitValue_Config_Sensor(184) = 28
        InitValue_Config_Sensor(185) = 39
        InitValue_Config_Sensor(186) = 56
        InitValue_Config_Sensor(187) = 116
        InitValue_Config_Sensor(188) = 258
        InitValue_Config_Sensor(189) = 300
        InitValue_Config_Sensor(190) = 140
        InitValue_Config_Sensor(191) = 110
        InitValue_Config_Sensor(192) = 100
        InitValue_Config_Sensor(193) = 90
        InitValue_Config_Sensor(194) = 80
        InitValue_Config_Sensor(195) = 60
        InitValue_Config_Sensor(196) = 40
        InitValue_Config_Sensor(197) = 20
        ' Indices 198 to 207 are the ten zero words that end this copy. 207 is 159 + 48, the last
        ' offset of a 49-word block.
        InitValue_Config_Sensor(198) = 0
        InitValue_Config_Sensor(199) = 0
        InitValue_Config_Sensor(200) = 0
        InitValue_Config_Sensor(201) = 0
        InitValue_Config_Sensor(202) = 0
        InitValue_Config_Sensor(203) = 0
        InitValue_Config_Sensor(204) = 0
        InitValue_Config_Sensor(205) = 0
        InitValue_Config_Sensor(206) = 0
        InitValue_Config_Sensor(207) = 0
        ' Indices 208 to 256 repeat 159 to 207 word for word, ending on 256, the upper bound.
        InitValue_Config_Sensor(208) = 0
        ' Offset n of this second copy is index 208 + n. Offset 4 is therefore 212, which holds
        ' 100 just as 163 does in the first copy.
        InitValue_Config_Sensor(209) = 0
        InitValue_Config_Sensor(210) = 0
        InitValue_Config_Sensor(211) = 0
        InitValue_Config_Sensor(211) = 0
        InitValue_Config_Sensor(212) = 100
        InitValue_Config_Sensor(213) = 90
        InitValue_Config_Sensor(214) = 5
        InitValue_Config_Sensor(215) = 7
        InitValue_Config_Sensor(216) = 0
        InitValue_Config_Sensor(217) = 90
        InitValue_Config_Sensor(218) = 80
        InitValue_Config_Sensor(219) = 5
        InitValue_Config_Sensor(220) = 1
        InitValue_Config_Sensor(221) = 0
        InitValue_Config_Sensor(222) = 10
        InitValue_Config_Sensor(223) = 20
        InitValue_Config_Sensor(224) = 5
        InitValue_Config_Sensor(225) = 7
        InitValue_Config_Sensor(226) = 0
        InitValue_Config_Sensor(227) = 20
        InitValue_Config_Sensor(228) = 30
        InitValue_Config_Sensor(229) = 5
        InitValue_Config_Sensor(230) = 1
        InitValue_Config_Sensor(231) = 0
        ' Offsets 23 to 38 of the second copy, indices 231 to 246, carry the sixteen-word run
        ' again, with the 300 peak at 238.
        InitValue_Config_Sensor(232) = 21
        InitValue_Config_Sensor(233) = 28
        InitValue_Config_Sensor(234) = 39
        InitValue_Config_Sensor(235) = 56
        InitValue_Config_Sensor(236) = 116
        InitValue_Config_Sensor(237) = 258
        InitValue_Config_Sensor(238) = 300
        InitValue_Config_Sensor(239) = 140
        InitValue_Config_Sensor(240) = 110
        InitValue_Config_Sensor(241) = 100
        InitValue_Config_Sensor(242) = 90
        InitValue_Config_Sensor(243) = 80
        InitValue_Config_Sensor(244) = 60
        InitValue_Config_Sensor(245) = 40
        InitValue_Config_Sensor(246) = 20
        InitValue_Config_Sensor(247) = 0
        InitValue_Config_Sensor(248) = 0
        InitValue_Config_Sensor(249) = 0
        InitValue_Config_Sensor(250) = 0
        InitValue_Config_Sensor(251) = 0
        InitValue_Config_Sensor(252) = 0
        InitValue_Config_Sensor(253) = 0
        InitValue_Config_Sensor(254) = 0
        InitValue_Config_Sensor(255) = 0
        ' 256 is 208 + 48, the final offset of the second copy and the last element of the array.
        ' It matches count 257 at the BigConfig_Sensor construction.
        InitValue_Config_Sensor(256) = 0

        '   INPUT
        InitValue_Config_Input(0) = 31
        ' Every 15-word block has 20 at offset 4 (indices 4, 19, 34 and so on up to 214), and
        ' offsets 5 to 14 are zero in every block. The blocks at 0, 15, 30, 45 and 75 differ only
        ' in offset 0, which holds 31, 27, 26, 13 and 44 in turn, with offsets 1 to 3 zero.
        InitValue_Config_Input(1) = 0
        InitValue_Config_Input(2) = 0
        InitValue_Config_Input(3) = 0
        InitValue_Config_Input(4) = 20
        InitValue_Config_Input(5) = 0
        InitValue_Config_Input(6) = 0
        InitValue_Config_Input(7) = 0
        InitValue_Config_Input(8) = 0
        InitValue_Config_Input(9) = 0
        InitValue_Config_Input(10) = 0
        InitValue_Config_Input(11) = 0
        InitValue_Config_Input(12) = 0
        InitValue_Config_Input(13) = 0
        InitValue_Config_Input(14) = 0
        InitValue_Config_Input(15) = 27
        InitValue_Config_Input(16) = 0
        InitValue_Config_Input(17) = 0
        InitValue_Config_Input(18) = 0
        InitValue_Config_Input(19) = 20
        InitValue_Config_Input(20) = 0
        InitValue_Config_Input(21) = 0
        InitValue_Config_Input(22) = 0
        InitValue_Config_Input(23) = 0
        InitValue_Config_Input(24) = 0
        InitValue_Config_Input(25) = 0
        InitValue_Config_Input(26) = 0
        InitValue_Config_Input(27) = 0
        InitValue_Config_Input(28) = 0
        InitValue_Config_Input(29) = 0
        InitValue_Config_Input(30) = 26
        InitValue_Config_Input(31) = 0
        InitValue_Config_Input(32) = 0
        InitValue_Config_Input(33) = 0
        InitValue_Config_Input(34) = 20
        InitValue_Config_Input(35) = 0
        InitValue_Config_Input(36) = 0
        InitValue_Config_Input(37) = 0
        InitValue_Config_Input(38) = 0
        InitValue_Config_Input(39) = 0
        InitValue_Config_Input(40) = 0
        InitValue_Config_Input(41) = 0
        InitValue_Config_Input(42) = 0
        InitValue_Config_Input(43) = 0
        InitValue_Config_Input(44) = 0
        InitValue_Config_Input(45) = 13
        InitValue_Config_Input(46) = 0
        InitValue_Config_Input(47) = 0
        InitValue_Config_Input(48) = 0
        InitValue_Config_Input(49) = 20
        InitValue_Config_Input(50) = 0
        InitValue_Config_Input(51) = 0
        InitValue_Config_Input(52) = 0
        InitValue_Config_Input(53) = 0
        InitValue_Config_Input(54) = 0
        InitValue_Config_Input(55) = 0
        InitValue_Config_Input(56) = 0
        InitValue_Config_Input(57) = 0
        InitValue_Config_Input(58) = 0
        InitValue_Config_Input(59) = 0
        InitValue_Config_Input(60) = 0
        InitValue_Config_Input(61) = 0
        ' The block at 60 is the first whose offsets 2 and 3 hold 3 and 4 while offset 0 is zero.
        ' The block at 75 returns to the single-value form, and every block from 90 to 210 uses 0,
        ' 0, 3, 4, 20 again.
        InitValue_Config_Input(62) = 3
        InitValue_Config_Input(63) = 4
        InitValue_Config_Input(64) = 20
        InitValue_Config_Input(65) = 0
        InitValue_Config_Input(66) = 0
        InitValue_Config_Input(67) = 0
        InitValue_Config_Input(68) = 0
        InitValue_Config_Input(69) = 0
        InitValue_Config_Input(70) = 0
        InitValue_Config_Input(71) = 0
        InitValue_Config_Input(72) = 0
        InitValue_Config_Input(73) = 0
        InitValue_Config_Input(74) = 0
        ' Index 75 opens the sixth block, 75 = 5 × 15, and its 44 is the largest offset-0 value
        ' among the five blocks of that form.
        InitValue_Config_Input(75) = 44
        InitValue_Config_Input(76) = 0
        InitValue_Config_Input(77) = 0
        InitValue_Config_Input(78) = 0
        InitValue_Config_Input(79) = 20
        InitValue_Config_Input(80) = 0
        InitValue_Config_Input(81) = 0
        InitValue_Config_Input(82) = 0
        InitValue_Config_Input(83) = 0
        InitValue_Config_Input(84) = 0
        InitValue_Config_Input(85) = 0
        InitValue_Config_Input(86) = 0
        InitValue_Config_Input(87) = 0
        InitValue_Config_Input(88) = 0
        InitValue_Config_Input(89) = 0
        InitValue_Config_Input(90) = 0
        InitValue_Config_Input(91) = 0
        InitValue_Config_Input(92) = 3
        InitValue_Config_Input(93) = 4
        InitValue_Config_Input(94) = 20
        InitValue_Config_Input(95) = 0
        InitValue_Config_Input(96) = 0
        InitValue_Config_Input(97) = 0
        InitValue_Config_Input(98) = 0
        InitValue_Config_Input(99) = 0
        InitValue_Config_Input(100) = 0
        InitValue_Config_Input(101) = 0
        InitValue_Config_Input(102) = 0
        InitValue_Config_Input(103) = 0
        InitValue_Config_Input(104) = 0
        InitValue_Config_Input(105) = 0
        InitValue_Config_Input(106) = 0
        InitValue_Config_Input(107) = 3
        InitValue_Config_Input(108) = 4
        InitValue_Config_Input(109) = 20
        InitValue_Config_Input(110) = 0
        InitValue_Config_Input(111) = 0
        InitValue_Config_Input(112) = 0
        InitValue_Config_Input(113) = 0
        InitValue_Config_Input(114) = 0
        InitValue_Config_Input(115) = 0
        InitValue_Config_Input(116) = 0
        InitValue_Config_Input(117) = 0
        InitValue_Config_Input(118) = 0
        InitValue_Config_Input(119) = 0
        InitValue_Config_Input(120) = 0
        InitValue_Config_Input(121) = 0
        InitValue_Config_Input(122) = 3
        InitValue_Config_Input(123) = 4
        InitValue_Config_Input(124) = 20
        InitValue_Config_Input(125) = 0
        InitValue_Config_Input(126) = 0
        InitValue_Config_Input(127) = 0
        InitValue_Config_Input(128) = 0
        InitValue_Config_Input(129) = 0
        InitValue_Config_Input(130) = 0
        InitValue_Config_Input(131) = 0
        InitValue_Config_Input(132) = 0
        InitValue_Config_Input(133) = 0
        InitValue_Config_Input(134) = 0
        InitValue_Config_Input(135) = 0
        InitValue_Config_Input(136) = 0
        InitValue_Config_Input(137) = 3
        InitValue_Config_Input(138) = 4
        InitValue_Config_Input(139) = 20
        InitValue_Config_Input(140) = 0
        InitValue_Config_Input(141) = 0
        InitValue_Config_Input(142) = 0
        InitValue_Config_Input(143) = 0
        InitValue_Config_Input(144) = 0
        InitValue_Config_Input(145) = 0
        InitValue_Config_Input(146) = 0
        InitValue_Config_Input(147) = 0
        InitValue_Config_Input(148) = 0
        InitValue_Config_Input(149) = 0
        InitValue_Config_Input(150) = 0
        InitValue_Config_Input(151) = 0
        InitValue_Config_Input(152) = 3
        InitValue_Config_Input(153) = 4
        InitValue_Config_Input(154) = 20
        InitValue_Config_Input(155) = 0
        InitValue_Config_Input(156) = 0
        InitValue_Config_Input(157) = 0
        InitValue_Config_Input(158) = 0
        InitValue_Config_Input(159) = 0
        InitValue_Config_Input(160) = 0
        InitValue_Config_Input(161) = 0
        InitValue_Config_Input(162) = 0
        InitValue_Config_Input(163) = 0
        InitValue_Config_Input(164) = 0
        InitValue_Config_Input(165) = 0
        InitValue_Config_Input(166) = 0
        InitValue_Config_Input(167) = 3
        InitValue_Config_Input(168) = 4
        InitValue_Config_Input(169) = 20
        InitValue_Config_Input(170) = 0
        InitValue_Config_Input(171) = 0
        InitValue_Config_Input(172) = 0
        InitValue_Config_Input(173) = 0
        InitValue_Config_Input(174) = 0
        InitValue_Config_Input(175) = 0
        InitValue_Config_Input(176) = 0
        InitValue_Config_Input(177) = 0
        InitValue_Config_Input(178) = 0
        InitValue_Config_Input(179) = 0
        InitValue_Config_Input(180) = 0
        InitValue_Config_Input(181) = 0
        InitValue_Config_Input(182) = 3
        InitValue_Config_Input(183) = 4
        InitValue_Config_Input(184) = 20
        InitValue_Config_Input(185) = 0
        InitValue_Config_Input(186) = 0
        InitValue_Config_Input(187) = 0
        InitValue_Config_Input(188) = 0
        InitValue_Config_Input(189) = 0
        InitValue_Config_Input(190) = 0
        InitValue_Config_Input(191) = 0
        InitValue_Config_Input(192) = 0
        InitValue_Config_Input(193) = 0
        InitValue_Config_Input(194) = 0
        InitValue_Config_Input(195) = 0
        InitValue_Config_Input(196) = 0
        InitValue_Config_Input(197) = 3
        InitValue_Config_Input(198) = 4
        InitValue_Config_Input(199) = 20
        InitValue_Config_Input(200) = 0
        InitValue_Config_Input(201) = 0
        InitValue_Config_Input(202) = 0
        InitValue_Config_Input(203) = 0
        InitValue_Config_Input(204) = 0
        InitValue_Config_Input(205) = 0
        InitValue_Config_Input(206) = 0
        InitValue_Config_Input(207) = 0
        InitValue_Config_Input(208) = 0
        InitValue_Config_Input(209) = 0
        InitValue_Config_Input(210) = 0
        InitValue_Config_Input(211) = 0
        InitValue_Config_Input(212) = 3
        InitValue_Config_Input(213) = 4
        InitValue_Config_Input(214) = 20
        InitValue_Config_Input(215) = 0
        InitValue_Config_Input(216) = 0
        InitValue_Config_Input(217) = 0
        InitValue_Config_Input(218) = 0
        InitValue_Config_Input(219) = 0
        InitValue_Config_Input(220) = 0
        InitValue_Config_Input(221) = 0
        InitValue_Config_Input(222) = 0
        InitValue_Config_Input(223) = 0
        ' 224 = 14 × 15 + 14, the last word of the fifteenth block and the array's upper bound.
        InitValue_Config_Input(224) = 0


        '   OUTPUT
        InitValue_Config_Output(0) = 0
        ' Through index 19 the even words are zero and the odd words carry the values. The odd
        ' words at 17 and 19 repeat the 30 and 29 at 9 and 11, while 13 and 15 stay zero.
        InitValue_Config_Output(1) = 44
        InitValue_Config_Output(2) = 0
        InitValue_Config_Output(3) = 48
        InitValue_Config_Output(4) = 0
        InitValue_Config_Output(5) = 38
        InitValue_Config_Output(6) = 0
        InitValue_Config_Output(7) = 35
        InitValue_Config_Output(8) = 0
        InitValue_Config_Output(9) = 30
        InitValue_Config_Output(10) = 0
        InitValue_Config_Output(11) = 29
        InitValue_Config_Output(12) = 0
        InitValue_Config_Output(13) = 0
        InitValue_Config_Output(14) = 0
        InitValue_Config_Output(15) = 0
        InitValue_Config_Output(16) = 0
        InitValue_Config_Output(17) = 30
        InitValue_Config_Output(18) = 0
        InitValue_Config_Output(19) = 29
        ' Index 20 holds 2, the last non-zero word. Every element from 21 to 185, the upper bound,
        ' is set to zero.
        InitValue_Config_Output(20) = 2
        InitValue_Config_Output(21) = 0
        InitValue_Config_Output(22) = 0
        InitValue_Config_Output(23) = 0
        InitValue_Config_Output(24) = 0
        InitValue_Config_Output(25) = 0
        InitValue_Config_Output(26) = 0
        InitValue_Config_Output(27) = 0
        InitValue_Config_Output(28) = 0
        InitValue_Config_Output(29) = 0
        InitValue_Config_Output(30) = 0
        InitValue_Config_Output(31) = 0
        InitValue_Config_Output(32) = 0
        InitValue_Config_Output(33) = 0
        InitValue_Config_Output(34) = 0
        InitValue_Config_Output(35) = 0
        InitValue_Config_Output(36) = 0
        InitValue_Config_Output(37) = 0
        InitValue_Config_Output(38) = 0
        InitValue_Config_Output(39) = 0
        InitValue_Config_Output(40) = 0
        InitValue_Config_Output(41) = 0
        InitValue_Config_Output(42) = 0
        InitValue_Config_Output(43) = 0
        InitValue_Config_Output(44) = 0
        InitValue_Config_Output(45) = 0
        InitValue_Config_Output(46) = 0
        InitValue_Config_Output(47) = 0
        InitValue_Config_Output(48) = 0
        InitValue_Config_Output(49) = 0
        InitValue_Config_Output(50) = 0
        InitValue_Config_Output(51) = 0
        InitValue_Config_Output(52) = 0
        InitValue_Config_Output(53) = 0
        InitValue_Config_Output(54) = 0
        InitValue_Config_Output(55) = 0
        InitValue_Config_Output(56) = 0
        InitValue_Config_Output(57) = 0
        InitValue_Config_Output(58) = 0
        InitValue_Config_Output(59) = 0
        InitValue_Config_Output(60) = 0
        InitValue_Config_Output(61) = 0
        InitValue_Config_Output(62) = 0
        InitValue_Config_Output(63) = 0
        InitValue_Config_Output(64) = 0
        InitValue_Config_Output(65) = 0
        InitValue_Config_Output(66) = 0
        InitValue_Config_Output(67) = 0
        InitValue_Config_Output(68) = 0
        InitValue_Config_Output(69) = 0
        InitValue_Config_Output(70) = 0
        InitValue_Config_Output(71) = 0
        InitValue_Config_Output(72) = 0
        InitValue_Config_Output(73) = 0
        InitValue_Config_Output(74) = 0
        InitValue_Config_Output(75) = 0
        InitValue_Config_Output(76) = 0
        InitValue_Config_Output(77) = 0
        InitValue_Config_Output(78) = 0
        InitValue_Config_Output(79) = 0
        InitValue_Config_Output(80) = 0
        InitValue_Config_Output(81) = 0
        InitValue_Config_Output(82) = 0
        InitValue_Config_Output(83) = 0
        InitValue_Config_Output(84) = 0
        InitValue_Config_Output(85) = 0
        InitValue_Config_Output(86) = 0
        InitValue_Config_Output(87) = 0
        InitValue_Config_Output(88) = 0
        InitValue_Config_Output(89) = 0
        InitValue_Config_Output(90) = 0
        InitValue_Config_Output(91) = 0
        InitValue_Config_Output(92) = 0
        InitValue_Config_Output(93) = 0
        InitValue_Config_Output(94) = 0
        InitValue_Config_Output(95) = 0
        InitValue_Config_Output(96) = 0
        InitValue_Config_Output(97) = 0
        InitValue_Config_Output(98) = 0
        InitValue_Config_Output(99) = 0
        InitValue_Config_Output(100) = 0
        InitValue_Config_Output(101) = 0
        InitValue_Config_Output(102) = 0
        InitValue_Config_Output(103) = 0
        InitValue_Config_Output(104) = 0
        InitValue_Config_Output(105) = 0
        InitValue_Config_Output(106) = 0
        InitValue_Config_Output(107) = 0
        InitValue_Config_Output(108) = 0
        InitValue_Config_Output(109) = 0
        InitValue_Config_Output(110) = 0
        InitValue_Config_Output(111) = 0
        InitValue_Config_Output(112) = 0
        InitValue_Config_Output(113) = 0
        InitValue_Config_Output(114) = 0
        InitValue_Config_Output(115) = 0
        InitValue_Config_Output(116) = 0
        InitValue_Config_Output(117) = 0
        InitValue_Config_Output(118) = 0
        InitValue_Config_Output(119) = 0
        InitValue_Config_Output(120) = 0
        InitValue_Config_Output(121) = 0
        InitValue_Config_Output(122) = 0
        InitValue_Config_Output(123) = 0
        InitValue_Config_Output(124) = 0
        InitValue_Config_Output(125) = 0
        InitValue_Config_Output(126) = 0
        InitValue_Config_Output(127) = 0
        InitValue_Config_Output(128) = 0
        InitValue_Config_Output(129) = 0
        InitValue_Config_Output(130) = 0
        InitValue_Config_Output(131) = 0
        InitValue_Config_Output(132) = 0
        InitValue_Config_Output(133) = 0
        InitValue_Config_Output(134) = 0
        InitValue_Config_Output(135) = 0
        InitValue_Config_Output(136) = 0
        InitValue_Config_Output(137) = 0
        InitValue_Config_Output(138) = 0
        InitValue_Config_Output(139) = 0
        InitValue_Config_Output(140) = 0
        InitValue_Config_Output(141) = 0
        InitValue_Config_Output(142) = 0
        InitValue_Config_Output(143) = 0
        InitValue_Config_Output(144) = 0
        InitValue_Config_Output(145) = 0
        InitValue_Config_Output(146) = 0
        InitValue_Config_Output(147) = 0
        InitValue_Config_Output(148) = 0
        InitValue_Config_Output(149) = 0
        InitValue_Config_Output(150) = 0
        InitValue_Config_Output(151) = 0
        InitValue_Config_Output(152) = 0
        InitValue_Config_Output(153) = 0
        InitValue_Config_Output(154) = 0
        InitValue_Config_Output(155) = 0
        InitValue_Config_Output(156) = 0
        InitValue_Config_Output(157) = 0
        InitValue_Config_Output(158) = 0
        InitValue_Config_Output(159) = 0
        InitValue_Config_Output(160) = 0
        InitValue_Config_Output(161) = 0
        InitValue_Config_Output(162) = 0
        InitValue_Config_Output(163) = 0
        InitValue_Config_Output(164) = 0
        InitValue_Config_Output(165) = 0
        InitValue_Config_Output(166) = 0
        InitValue_Config_Output(167) = 0
        InitValue_Config_Output(168) = 0
        InitValue_Config_Output(169) = 0
        InitValue_Config_Output(170) = 0
        InitValue_Config_Output(171) = 0
        InitValue_Config_Output(172) = 0
        InitValue_Config_Output(173) = 0
        InitValue_Config_Output(174) = 0
        InitValue_Config_Output(175) = 0
        InitValue_Config_Output(176) = 0
        InitValue_Config_Output(177) = 0
        InitValue_Config_Output(178) = 0
        InitValue_Config_Output(179) = 0
        InitValue_Config_Output(180) = 0
        InitValue_Config_Output(181) = 0
        InitValue_Config_Output(182) = 0
        InitValue_Config_Output(183) = 0
        InitValue_Config_Output(184) = 0
        InitValue_Config_Output(185) = 0


        '   CONFIGINDEX1
        InitValue_Config_Content1(0) = 0
        InitValue_Config_Content1(1) = 0
        InitValue_Config_Content1(2) = 0
        ' Content indices 3 and 4 hold 230 as Mains 1 and Generator 2 do, and 5 and 6 hold 500 as
        ' Mains 2 and Generator 4 do. Index 7 holds 1500 like Engine 2, and 8 to 10 hold 500, 276,
        ' 210 like Load 1 to 3. No code here links these copies, so each must be edited by hand to
        ' stay in step.
        InitValue_Config_Content1(3) = 230
        InitValue_Config_Content1(4) = 230
        InitValue_Config_Content1(5) = 500
        InitValue_Config_Content1(6) = 500
        InitValue_Config_Content1(7) = 1500
        InitValue_Config_Content1(8) = 500
        InitValue_Config_Content1(9) = 276
        InitValue_Config_Content1(10) = 210
        InitValue_Config_Content1(11) = 0
        InitValue_Config_Content1(12) = 0

        '   CONFIGINDEX2
        InitValue_Config_Content2(0) = 0
        ' Content2 repeats Content1 value for value. It is filled by its own assignments, so a
        ' change to one Content default must be made in every array that should share it.
        InitValue_Config_Content2(1) = 0
        InitValue_Config_Content2(2) = 0
        InitValue_Config_Content2(3) = 230
        InitValue_Config_Content2(4) = 230
        InitValue_Config_Content2(5) = 500
        InitValue_Config_Content2(6) = 500
        InitValue_Config_Content2(7) = 1500
        InitValue_Config_Content2(8) = 500
        InitValue_Config_Content2(9) = 276
        InitValue_Config_Content2(10) = 210
        InitValue_Config_Content2(11) = 0
        InitValue_Config_Content2(12) = 0

        '   CONFIGINDEX3
        InitValue_Config_Content3(0) = 0
        ' Content3 is a third identical copy. Its thirteen words match Content1 and Content2 index
        ' for index.
        InitValue_Config_Content3(1) = 0
        InitValue_Config_Content3(2) = 0
        InitValue_Config_Content3(3) = 230
        InitValue_Config_Content3(4) = 230
        InitValue_Config_Content3(5) = 500
        InitValue_Config_Content3(6) = 500
        InitValue_Config_Content3(7) = 1500
        InitValue_Config_Content3(8) = 500
        InitValue_Config_Content3(9) = 276
        InitValue_Config_Content3(10) = 210
        InitValue_Config_Content3(11) = 0
        InitValue_Config_Content3(12) = 0
        ' 	SYN
        InitValue_Config_Sync(0) = 30
        ' Sync indices 3, 4 and 5 all hold 10. Index 0 holds 30, 1 holds 3 and 2 holds 20, and
        ' index 6 holds 1 just before the first nine-word run starts at 7.
        InitValue_Config_Sync(1) = 3
        InitValue_Config_Sync(2) = 20
        InitValue_Config_Sync(3) = 10
        InitValue_Config_Sync(4) = 10
        InitValue_Config_Sync(5) = 10
        InitValue_Config_Sync(6) = 1
        ' Indices 7 to 15 and 21 to 29 hold the same nine values.
        InitValue_Config_Sync(7) = 0
        InitValue_Config_Sync(8) = 200
        InitValue_Config_Sync(9) = 0
        InitValue_Config_Sync(10) = 20
        InitValue_Config_Sync(11) = 20
        InitValue_Config_Sync(12) = 0
        InitValue_Config_Sync(13) = 20
        InitValue_Config_Sync(14) = 20
        InitValue_Config_Sync(15) = 0
        ' Indices 16 to 20 sit between the two nine-word copies and read 20, 20, 20, 0, 2.
        InitValue_Config_Sync(16) = 20
        InitValue_Config_Sync(17) = 20
        InitValue_Config_Sync(18) = 20
        InitValue_Config_Sync(19) = 0
        InitValue_Config_Sync(20) = 2
        InitValue_Config_Sync(21) = 0
        InitValue_Config_Sync(22) = 200
        InitValue_Config_Sync(23) = 0
        InitValue_Config_Sync(24) = 20
        InitValue_Config_Sync(25) = 20
        InitValue_Config_Sync(26) = 0
        InitValue_Config_Sync(27) = 20
        InitValue_Config_Sync(28) = 20
        InitValue_Config_Sync(29) = 0
        ' Indices 30 to 49 are five identical groups of 10, 10, 20, 120.
        InitValue_Config_Sync(30) = 10
        InitValue_Config_Sync(31) = 10
        InitValue_Config_Sync(32) = 20
        InitValue_Config_Sync(33) = 120
        InitValue_Config_Sync(34) = 10
        InitValue_Config_Sync(35) = 10
        InitValue_Config_Sync(36) = 20
        InitValue_Config_Sync(37) = 120
        InitValue_Config_Sync(38) = 10
        InitValue_Config_Sync(39) = 10
        InitValue_Config_Sync(40) = 20
        InitValue_Config_Sync(41) = 120
        InitValue_Config_Sync(42) = 10
        InitValue_Config_Sync(43) = 10
        InitValue_Config_Sync(44) = 20
        InitValue_Config_Sync(45) = 120
        InitValue_Config_Sync(46) = 10
        InitValue_Config_Sync(47) = 10
        InitValue_Config_Sync(48) = 20
        InitValue_Config_Sync(49) = 120
        ' Indices 50 to 54 read 1, 1, 10, 0, 1. Indices 55 and 56 both hold 30, and 57 holds 600,
        ' the largest default below index 74.
        InitValue_Config_Sync(50) = 1
        InitValue_Config_Sync(51) = 1
        InitValue_Config_Sync(52) = 10
        InitValue_Config_Sync(53) = 0
        InitValue_Config_Sync(54) = 1
        InitValue_Config_Sync(55) = 30
        InitValue_Config_Sync(56) = 30
        InitValue_Config_Sync(57) = 600
        InitValue_Config_Sync(58) = 1
        InitValue_Config_Sync(59) = 1
        InitValue_Config_Sync(60) = 0
        ' Indices 61 to 64 hold 80, 50, 200, 400, and index 70 repeats the 80. Index 68 holds 300,
        ' between zeros at 67 and 69.
        InitValue_Config_Sync(61) = 80
        InitValue_Config_Sync(62) = 50
        InitValue_Config_Sync(63) = 200
        InitValue_Config_Sync(64) = 400
        InitValue_Config_Sync(65) = 2
        InitValue_Config_Sync(66) = 1
        InitValue_Config_Sync(67) = 0
        InitValue_Config_Sync(68) = 300
        InitValue_Config_Sync(69) = 0
        InitValue_Config_Sync(70) = 80
        InitValue_Config_Sync(71) = 1
        InitValue_Config_Sync(72) = 1
        InitValue_Config_Sync(73) = 0
        ' Indices 74 to 77 fall strictly: 500, 345, 258, 85.
        InitValue_Config_Sync(74) = 500
        InitValue_Config_Sync(75) = 345
        InitValue_Config_Sync(76) = 258
        InitValue_Config_Sync(77) = 85
        InitValue_Config_Sync(78) = 1
        InitValue_Config_Sync(79) = 100
        InitValue_Config_Sync(80) = 0
        InitValue_Config_Sync(81) = 1
        ' The nine words at 82 to 90 and at 97 to 105 share the form 0, a, 5, b, 1, 0, 50, 5, 3,
        ' with a, b = 90, 100 in the first and 20, 10 in the second.
        InitValue_Config_Sync(82) = 0
        InitValue_Config_Sync(83) = 90
        InitValue_Config_Sync(84) = 5
        InitValue_Config_Sync(85) = 100
        InitValue_Config_Sync(86) = 1
        InitValue_Config_Sync(87) = 0
        InitValue_Config_Sync(88) = 50
        InitValue_Config_Sync(89) = 5
        InitValue_Config_Sync(90) = 3
        ' Indices 91 and 92 both hold 1000, and 95 and 96 both hold 10. Indices 93, 94 and 97 are
        ' zero.
        InitValue_Config_Sync(91) = 1000
        InitValue_Config_Sync(92) = 1000
        InitValue_Config_Sync(93) = 0
        InitValue_Config_Sync(94) = 0
        InitValue_Config_Sync(95) = 10
        InitValue_Config_Sync(96) = 10
        InitValue_Config_Sync(97) = 0
        InitValue_Config_Sync(98) = 20
        InitValue_Config_Sync(99) = 5
        InitValue_Config_Sync(100) = 10
        InitValue_Config_Sync(101) = 1
        InitValue_Config_Sync(102) = 0
        InitValue_Config_Sync(103) = 50
        InitValue_Config_Sync(104) = 5
        InitValue_Config_Sync(105) = 3
        ' Indices 106 to 109 and 110 to 113 both hold 5, 5, 400, 200. Indices 114 to 116 and 117
        ' to 119 both hold 0, 1010, 1000.
        InitValue_Config_Sync(106) = 5
        InitValue_Config_Sync(107) = 5
        InitValue_Config_Sync(108) = 400
        InitValue_Config_Sync(109) = 200
        InitValue_Config_Sync(110) = 5
        InitValue_Config_Sync(111) = 5
        InitValue_Config_Sync(112) = 400
        InitValue_Config_Sync(113) = 200
        InitValue_Config_Sync(114) = 0
        InitValue_Config_Sync(115) = 1010
        InitValue_Config_Sync(116) = 1000
        InitValue_Config_Sync(117) = 0
        InitValue_Config_Sync(118) = 1010
        InitValue_Config_Sync(119) = 1000
        ' Indices 120 and 121 are zero and separate the paired groups above from the two
        ' twelve-word runs that start at 122.
        InitValue_Config_Sync(120) = 0
        InitValue_Config_Sync(121) = 0
        ' The runs at 122 to 133 and 140 to 151 share one shape: eight rising values, then 1000,
        ' 1000, 1000, 500. Zeros follow each run, six words after the first (134 to 139) and four
        ' after the second (152 to 155).
        InitValue_Config_Sync(122) = 490
        ' The first run climbs from 490 to 550 in steps of 5 or 10. The second climbs from 210 to
        ' 255 in the same way.
        InitValue_Config_Sync(123) = 500
        InitValue_Config_Sync(124) = 505
        InitValue_Config_Sync(125) = 510
        InitValue_Config_Sync(126) = 520
        InitValue_Config_Sync(127) = 530
        InitValue_Config_Sync(128) = 540
        InitValue_Config_Sync(129) = 550
        InitValue_Config_Sync(130) = 1000
        InitValue_Config_Sync(131) = 1000
        InitValue_Config_Sync(132) = 1000
        InitValue_Config_Sync(133) = 500
        InitValue_Config_Sync(134) = 0
        InitValue_Config_Sync(135) = 0
        InitValue_Config_Sync(136) = 0
        InitValue_Config_Sync(137) = 0
        InitValue_Config_Sync(138) = 0
        InitValue_Config_Sync(139) = 0
        ' 140 = 122 + 18, so the second run starts eighteen words after the first: twelve run
        ' words and then six zeros.
        InitValue_Config_Sync(140) = 210
        InitValue_Config_Sync(141) = 220
        InitValue_Config_Sync(142) = 230
        InitValue_Config_Sync(143) = 235
        InitValue_Config_Sync(144) = 240
        InitValue_Config_Sync(145) = 245
        InitValue_Config_Sync(146) = 250
        InitValue_Config_Sync(147) = 255
        InitValue_Config_Sync(148) = 1000
        InitValue_Config_Sync(149) = 1000
        InitValue_Config_Sync(150) = 1000
        InitValue_Config_Sync(151) = 500
        InitValue_Config_Sync(152) = 0
        InitValue_Config_Sync(153) = 0
        InitValue_Config_Sync(154) = 0
        InitValue_Config_Sync(155) = 0
        ' Indices 156 to 162 read 7, 1, 60, 120, 0, 60, 200, with 60 at both 158 and 161.
        InitValue_Config_Sync(156) = 7
        InitValue_Config_Sync(157) = 1
        InitValue_Config_Sync(158) = 60
        InitValue_Config_Sync(159) = 120
        InitValue_Config_Sync(160) = 0
        InitValue_Config_Sync(161) = 60
        InitValue_Config_Sync(162) = 200
        InitValue_Config_Sync(163) = 0
        InitValue_Config_Sync(164) = 0
        InitValue_Config_Sync(165) = 0
        InitValue_Config_Sync(166) = 0
        InitValue_Config_Sync(167) = 0
        InitValue_Config_Sync(168) = 0
        ' Indices 163 to 169 are seven zeros, and 169 is the upper bound that count 170 covers.
        InitValue_Config_Sync(169) = 0
        '   EXPANSION INPUT (5000-5241)
        InitValue_Config_EXPInput(0) = 0
        ' The header is only two words, so the block loop below starts writing at index 2. A
        ' longer header would need every 2 + offset in the loop and the array bound moved with it.
        InitValue_Config_EXPInput(1) = 1
        Dim i0 As Integer
        ' Sixteen blocks of 15 words start at index 2. Block n covers 2 + 15n to 16 + 15n, so the
        ' last block, n = 15, covers 227 to 241, the array's upper bound. Raising the count or the
        ' stride without growing the array throws IndexOutOfRangeException.
        For i0 = 0 To 15
            ' With i0 = 0 the first word written is index 2, and with i0 = 15 it is index 227.
            ' Every block comes out equal to InitValue_Config_Input 60 to 74, the same fifteen
            ' words.
            InitValue_Config_EXPInput(2 + i0 * 15) = 0
            InitValue_Config_EXPInput(3 + i0 * 15) = 0
            ' Offsets 2, 3 and 4 of each block hold 3, 4 and 20. The InitValue_Config_Input blocks
            ' starting at 60 and at 90, 105 and so on up to 210 open with those same 0, 0, 3, 4,
            ' 20.
            InitValue_Config_EXPInput(4 + i0 * 15) = 3
            InitValue_Config_EXPInput(5 + i0 * 15) = 4
            InitValue_Config_EXPInput(6 + i0 * 15) = 20
            ' Offsets 5 to 14 are zero in every block. Of the 242 elements, only the 1 at index 1
            ' and the sixteen 3, 4, 20 triples, 49 words in all, are non-zero.
            InitValue_Config_EXPInput(7 + i0 * 15) = 0
            InitValue_Config_EXPInput(8 + i0 * 15) = 0
            InitValue_Config_EXPInput(9 + i0 * 15) = 0
            InitValue_Config_EXPInput(10 + i0 * 15) = 0
            InitValue_Config_EXPInput(11 + i0 * 15) = 0
            InitValue_Config_EXPInput(12 + i0 * 15) = 0
            InitValue_Config_EXPInput(13 + i0 * 15) = 0
            InitValue_Config_EXPInput(14 + i0 * 15) = 0
            InitValue_Config_EXPInput(15 + i0 * 15) = 0
            InitValue_Config_EXPInput(16 + i0 * 15) = 0
        Next
        '   EXPANSION OUTPUT (6000-6033)
        InitValue_Config_EXPOutput(0) = 0
        ' Every expansion block opens with the same two words, 0 then 1.
        InitValue_Config_EXPOutput(1) = 1
        Dim i1 As Integer
        ' Sixteen pairs follow the two header words. Pair n sits at 2 + 2n and 3 + 2n, so n = 15
        ' lands on 32 and 33, the last two elements.
        For i1 = 0 To 15
            ' The loop writes each index from 2 to 33 exactly once. Afterwards every EXPOutput
            ' element except index 1 holds 0.
            InitValue_Config_EXPOutput(2 + i1 * 2) = 0
            InitValue_Config_EXPOutput(3 + i1 * 2) = 0
        Next
        '    EXPANSION AIN24 (7000-7497)
        InitValue_Config_EXPAIN24_1(0) = 0
        ' Header indices 0 and 1 are 0, 1 as in the other expansion blocks. The AIN24 header then
        ' runs on to index 7, so channel data starts at 8.
        InitValue_Config_EXPAIN24_1(1) = 1
        ' 65535 is the largest UShort value, with all 16 bits set. A larger constant cannot be
        ' stored in this array.
        InitValue_Config_EXPAIN24_1(2) = 65535
        InitValue_Config_EXPAIN24_1(3) = 0
        ' Header words 3 to 7 read 0, 600, 550, 5, 1. That is the same five-word shape as channel
        ' groups such as 0, 90, 80, 5, 1, with outer words around a falling middle pair and a 5.
        InitValue_Config_EXPAIN24_1(4) = 600
        InitValue_Config_EXPAIN24_1(5) = 550
        InitValue_Config_EXPAIN24_1(6) = 5
        InitValue_Config_EXPAIN24_1(7) = 1
        Dim i2 As Integer
        ' Ten channel blocks of 49 words follow the eight header words. Channel n covers 8 + 49n
        ' to 56 + 49n, and n = 9 ends at 497, the upper bound. The block count, the stride and the
        ' array size change together or the loop overruns the array.
        For i2 = 0 To 9
            ' These 49 values per channel also appear in InitValue_Config_Sensor at 159 to 207 and
            ' at 208 to 256, and in every AIN8 channel. Each copy is written separately, so
            ' editing one leaves the others unchanged.
            InitValue_Config_EXPAIN24_1(8 + i2 * 49) = 0
            InitValue_Config_EXPAIN24_1(9 + i2 * 49) = 0
            InitValue_Config_EXPAIN24_1(10 + i2 * 49) = 0
            InitValue_Config_EXPAIN24_1(11 + i2 * 49) = 0
            ' Offset 4 of channel n is index 12 + 49n. For n = 9 that is 453, and its offset 48,
            ' 56 + 49n, is 497, the last element.
            InitValue_Config_EXPAIN24_1(12 + i2 * 49) = 100
            InitValue_Config_EXPAIN24_1(13 + i2 * 49) = 90
            InitValue_Config_EXPAIN24_1(14 + i2 * 49) = 5
            InitValue_Config_EXPAIN24_1(15 + i2 * 49) = 7
            InitValue_Config_EXPAIN24_1(16 + i2 * 49) = 0
            InitValue_Config_EXPAIN24_1(17 + i2 * 49) = 90
            InitValue_Config_EXPAIN24_1(18 + i2 * 49) = 80
            InitValue_Config_EXPAIN24_1(19 + i2 * 49) = 5
            InitValue_Config_EXPAIN24_1(20 + i2 * 49) = 1
            InitValue_Config_EXPAIN24_1(21 + i2 * 49) = 0
            InitValue_Config_EXPAIN24_1(22 + i2 * 49) = 10
            InitValue_Config_EXPAIN24_1(23 + i2 * 49) = 20
            InitValue_Config_EXPAIN24_1(24 + i2 * 49) = 5
            InitValue_Config_EXPAIN24_1(25 + i2 * 49) = 7
            InitValue_Config_EXPAIN24_1(26 + i2 * 49) = 0
            InitValue_Config_EXPAIN24_1(27 + i2 * 49) = 20
            InitValue_Config_EXPAIN24_1(28 + i2 * 49) = 30
            InitValue_Config_EXPAIN24_1(29 + i2 * 49) = 5
            InitValue_Config_EXPAIN24_1(30 + i2 * 49) = 1
            InitValue_Config_EXPAIN24_1(31 + i2 * 49) = 0
            ' Offsets 24 to 38 of channel 0 are indices 32 to 46, with the 300 peak at 38. Channel
            ' 9 puts that peak at 38 + 441 = 479.
            InitValue_Config_EXPAIN24_1(32 + i2 * 49) = 21
            InitValue_Config_EXPAIN24_1(33 + i2 * 49) = 28
            InitValue_Config_EXPAIN24_1(34 + i2 * 49) = 39
            InitValue_Config_EXPAIN24_1(35 + i2 * 49) = 56
            InitValue_Config_EXPAIN24_1(36 + i2 * 49) = 116
            InitValue_Config_EXPAIN24_1(37 + i2 * 49) = 258
            InitValue_Config_EXPAIN24_1(38 + i2 * 49) = 300
            InitValue_Config_EXPAIN24_1(39 + i2 * 49) = 140
            InitValue_Config_EXPAIN24_1(40 + i2 * 49) = 110
            InitValue_Config_EXPAIN24_1(41 + i2 * 49) = 100
            InitValue_Config_EXPAIN24_1(42 + i2 * 49) = 90
            InitValue_Config_EXPAIN24_1(43 + i2 * 49) = 80
            InitValue_Config_EXPAIN24_1(44 + i2 * 49) = 60
            InitValue_Config_EXPAIN24_1(45 + i2 * 49) = 40
            InitValue_Config_EXPAIN24_1(46 + i2 * 49) = 20
            ' Offsets 39 to 48 close each channel with ten zeros, indices 47 + 49n to 56 + 49n.
            InitValue_Config_EXPAIN24_1(47 + i2 * 49) = 0
            InitValue_Config_EXPAIN24_1(48 + i2 * 49) = 0
            InitValue_Config_EXPAIN24_1(49 + i2 * 49) = 0
            InitValue_Config_EXPAIN24_1(50 + i2 * 49) = 0
            InitValue_Config_EXPAIN24_1(51 + i2 * 49) = 0
            InitValue_Config_EXPAIN24_1(52 + i2 * 49) = 0
            InitValue_Config_EXPAIN24_1(53 + i2 * 49) = 0
            InitValue_Config_EXPAIN24_1(54 + i2 * 49) = 0
            InitValue_Config_EXPAIN24_1(55 + i2 * 49) = 0
            InitValue_Config_EXPAIN24_1(56 + i2 * 49) = 0
        Next
        '    EXPANSION AIN24_2 (7498-8015)
        InitValue_Config_EXPAIN24_2(0) = 0
        InitValue_Config_EXPAIN24_2(1) = 1
        ' Header indices 0 to 7 match EXPAIN24_1 exactly, including the 65535 at index 2, but they
        ' are written by separate assignments.
        InitValue_Config_EXPAIN24_2(2) = 65535
        InitValue_Config_EXPAIN24_2(3) = 0
        InitValue_Config_EXPAIN24_2(4) = 600
        InitValue_Config_EXPAIN24_2(5) = 550
        InitValue_Config_EXPAIN24_2(6) = 5
        InitValue_Config_EXPAIN24_2(7) = 1
        Dim i3 As Integer
        ' Same header and the same ten 49-word channels as EXPAIN24_1, filling indices 0 to 497
        ' with identical values.
        For i3 = 0 To 9
            ' Channel n again starts at 8 + 49n. n = 9 ends at 497, which leaves 498 to 517 for
            ' the trailing words set after the loop.
            InitValue_Config_EXPAIN24_2(8 + i3 * 49) = 0
            InitValue_Config_EXPAIN24_2(9 + i3 * 49) = 0
            InitValue_Config_EXPAIN24_2(10 + i3 * 49) = 0
            InitValue_Config_EXPAIN24_2(11 + i3 * 49) = 0
            InitValue_Config_EXPAIN24_2(12 + i3 * 49) = 100
            InitValue_Config_EXPAIN24_2(13 + i3 * 49) = 90
            InitValue_Config_EXPAIN24_2(14 + i3 * 49) = 5
            InitValue_Config_EXPAIN24_2(15 + i3 * 49) = 7
            InitValue_Config_EXPAIN24_2(16 + i3 * 49) = 0
            InitValue_Config_EXPAIN24_2(17 + i3 * 49) = 90
            InitValue_Config_EXPAIN24_2(18 + i3 * 49) = 80
            InitValue_Config_EXPAIN24_2(19 + i3 * 49) = 5
            InitValue_Config_EXPAIN24_2(20 + i3 * 49) = 1
            InitValue_Config_EXPAIN24_2(21 + i3 * 49) = 0
            InitValue_Config_EXPAIN24_2(22 + i3 * 49) = 10
            InitValue_Config_EXPAIN24_2(23 + i3 * 49) = 20
            InitValue_Config_EXPAIN24_2(24 + i3 * 49) = 5
            InitValue_Config_EXPAIN24_2(25 + i3 * 49) = 7
            InitValue_Config_EXPAIN24_2(26 + i3 * 49) = 0
            InitValue_Config_EXPAIN24_2(27 + i3 * 49) = 20
            InitValue_Config_EXPAIN24_2(28 + i3 * 49) = 30
            InitValue_Config_EXPAIN24_2(29 + i3 * 49) = 5
            InitValue_Config_EXPAIN24_2(30 + i3 * 49) = 1
            InitValue_Config_EXPAIN24_2(31 + i3 * 49) = 0
            InitValue_Config_EXPAIN24_2(32 + i3 * 49) = 21
            InitValue_Config_EXPAIN24_2(33 + i3 * 49) = 28
            InitValue_Config_EXPAIN24_2(34 + i3 * 49) = 39
            InitValue_Config_EXPAIN24_2(35 + i3 * 49) = 56
            InitValue_Config_EXPAIN24_2(36 + i3 * 49) = 116
            InitValue_Config_EXPAIN24_2(37 + i3 * 49) = 258
            InitValue_Config_EXPAIN24_2(38 + i3 * 49) = 300
            InitValue_Config_EXPAIN24_2(39 + i3 * 49) = 140
            InitValue_Config_EXPAIN24_2(40 + i3 * 49) = 110
            InitValue_Config_EXPAIN24_2(41 + i3 * 49) = 100
            InitValue_Config_EXPAIN24_2(42 + i3 * 49) = 90
            InitValue_Config_EXPAIN24_2(43 + i3 * 49) = 80
            InitValue_Config_EXPAIN24_2(44 + i3 * 49) = 60
            InitValue_Config_EXPAIN24_2(45 + i3 * 49) = 40
            InitValue_Config_EXPAIN24_2(46 + i3 * 49) = 20
            InitValue_Config_EXPAIN24_2(47 + i3 * 49) = 0
            InitValue_Config_EXPAIN24_2(48 + i3 * 49) = 0
            InitValue_Config_EXPAIN24_2(49 + i3 * 49) = 0
            InitValue_Config_EXPAIN24_2(50 + i3 * 49) = 0
            InitValue_Config_EXPAIN24_2(51 + i3 * 49) = 0
            InitValue_Config_EXPAIN24_2(52 + i3 * 49) = 0
            InitValue_Config_EXPAIN24_2(53 + i3 * 49) = 0
            InitValue_Config_EXPAIN24_2(54 + i3 * 49) = 0
            InitValue_Config_EXPAIN24_2(55 + i3 * 49) = 0
            InitValue_Config_EXPAIN24_2(56 + i3 * 49) = 0
        Next
        ' Indices 498 to 517 exist only in this second block. They form two identical runs of ten
        ' words, 498 to 507 and 508 to 517, which is why this array is 20 elements longer than
        ' EXPAIN24_1. The run 600, 550, 5, 1 also matches header indices 4 to 7.
        InitValue_Config_EXPAIN24_2(498) = 0
        InitValue_Config_EXPAIN24_2(499) = 600
        InitValue_Config_EXPAIN24_2(500) = 550
        InitValue_Config_EXPAIN24_2(501) = 5
        InitValue_Config_EXPAIN24_2(502) = 1
        InitValue_Config_EXPAIN24_2(503) = 0
        ' Indices 503 to 507 read 0, 100, 50, 5, 1. The same 100, 50, 5 sit in
        ' InitValue_Config_Gen at 53 to 55, 58 to 60, 63 to 65 and 68 to 70.
        InitValue_Config_EXPAIN24_2(504) = 100
        InitValue_Config_EXPAIN24_2(505) = 50
        InitValue_Config_EXPAIN24_2(506) = 5
        InitValue_Config_EXPAIN24_2(507) = 1
        InitValue_Config_EXPAIN24_2(508) = 0
        InitValue_Config_EXPAIN24_2(509) = 600
        InitValue_Config_EXPAIN24_2(510) = 550
        InitValue_Config_EXPAIN24_2(511) = 5
        InitValue_Config_EXPAIN24_2(512) = 1
        InitValue_Config_EXPAIN24_2(513) = 0
        InitValue_Config_EXPAIN24_2(514) = 100
        InitValue_Config_EXPAIN24_2(515) = 50
        InitValue_Config_EXPAIN24_2(516) = 5
        ' 517 is the upper bound, and count 518 at the BigConfig_EXPAIN24_2 construction covers 0
        ' to 517.
        InitValue_Config_EXPAIN24_2(517) = 1
        '   EXPANSION AIN8 (8100-8493)
        InitValue_Config_EXPAIN8(0) = 0
        ' Only two header words come before the channels here, so channel offset k maps to index 2
        ' + k instead of the 8 + k used in the AIN24 arrays.
        InitValue_Config_EXPAIN8(1) = 1
        Dim i4 As Integer
        ' Eight channel blocks of 49 words follow a two-word header. Channel n covers 2 + 49n to
        ' 50 + 49n, and n = 7 ends at 393, the upper bound. The per-channel values equal those in
        ' the 24-channel blocks, shifted six places earlier because that header is eight words
        ' long.
        For i4 = 0 To 7
            ' With i4 = 7 the channel starts at 2 + 343 = 345 and ends at 50 + 343 = 393.
            InitValue_Config_EXPAIN8(2 + i4 * 49) = 0
            InitValue_Config_EXPAIN8(3 + i4 * 49) = 0
            InitValue_Config_EXPAIN8(4 + i4 * 49) = 0
            InitValue_Config_EXPAIN8(5 + i4 * 49) = 0
            ' Offset 4, index 6 + 49n, holds 100 in each channel, as index 12 + 49n does in the
            ' AIN24 arrays and index 163 does in Sensor.
            InitValue_Config_EXPAIN8(6 + i4 * 49) = 100
            InitValue_Config_EXPAIN8(7 + i4 * 49) = 90
            InitValue_Config_EXPAIN8(8 + i4 * 49) = 5
            InitValue_Config_EXPAIN8(9 + i4 * 49) = 7
            InitValue_Config_EXPAIN8(10 + i4 * 49) = 0
            InitValue_Config_EXPAIN8(11 + i4 * 49) = 90
            InitValue_Config_EXPAIN8(12 + i4 * 49) = 80
            InitValue_Config_EXPAIN8(13 + i4 * 49) = 5
            InitValue_Config_EXPAIN8(14 + i4 * 49) = 1
            InitValue_Config_EXPAIN8(15 + i4 * 49) = 0
            InitValue_Config_EXPAIN8(16 + i4 * 49) = 10
            InitValue_Config_EXPAIN8(17 + i4 * 49) = 20
            InitValue_Config_EXPAIN8(18 + i4 * 49) = 5
            InitValue_Config_EXPAIN8(19 + i4 * 49) = 7
            InitValue_Config_EXPAIN8(20 + i4 * 49) = 0
            InitValue_Config_EXPAIN8(21 + i4 * 49) = 20
            InitValue_Config_EXPAIN8(22 + i4 * 49) = 30
            InitValue_Config_EXPAIN8(23 + i4 * 49) = 5
            InitValue_Config_EXPAIN8(24 + i4 * 49) = 1
            InitValue_Config_EXPAIN8(25 + i4 * 49) = 0
            ' Index 26 + 49n is offset 24, where the first non-zero word of the sixteen-word run,
            ' 21, sits. In Sensor the same word is at 24 and at 183.
            InitValue_Config_EXPAIN8(26 + i4 * 49) = 21
            InitValue_Config_EXPAIN8(27 + i4 * 49) = 28
            InitValue_Config_EXPAIN8(28 + i4 * 49) = 39
            InitValue_Config_EXPAIN8(29 + i4 * 49) = 56
            InitValue_Config_EXPAIN8(30 + i4 * 49) = 116
            InitValue_Config_EXPAIN8(31 + i4 * 49) = 258
            InitValue_Config_EXPAIN8(32 + i4 * 49) = 300
            InitValue_Config_EXPAIN8(33 + i4 * 49) = 140
            InitValue_Config_EXPAIN8(34 + i4 * 49) = 110
            InitValue_Config_EXPAIN8(35 + i4 * 49) = 100
            InitValue_Config_EXPAIN8(36 + i4 * 49) = 90
            InitValue_Config_EXPAIN8(37 + i4 * 49) = 80
            InitValue_Config_EXPAIN8(38 + i4 * 49) = 60
            InitValue_Config_EXPAIN8(39 + i4 * 49) = 40
            InitValue_Config_EXPAIN8(40 + i4 * 49) = 20
            InitValue_Config_EXPAIN8(41 + i4 * 49) = 0
            InitValue_Config_EXPAIN8(42 + i4 * 49) = 0
            InitValue_Config_EXPAIN8(43 + i4 * 49) = 0
            InitValue_Config_EXPAIN8(44 + i4 * 49) = 0
            InitValue_Config_EXPAIN8(45 + i4 * 49) = 0
            InitValue_Config_EXPAIN8(46 + i4 * 49) = 0
            InitValue_Config_EXPAIN8(47 + i4 * 49) = 0
            InitValue_Config_EXPAIN8(48 + i4 * 49) = 0
            InitValue_Config_EXPAIN8(49 + i4 * 49) = 0
            ' Offset 48, index 50 + 49n, is the last word of each channel. n = 7 gives 393, the
            ' upper bound.
            InitValue_Config_EXPAIN8(50 + i4 * 49) = 0
        Next

        ' Each count is the array's declared upper bound plus one, because X(44) in Visual Basic
        ' holds 45 elements, 0 to 44. Nothing in this code ties a count to its array, so resizing
        ' an array means editing its count here as well. Every array is filled before the first
        ' BigConfig is built, so anything a constructor reads from its array already holds the
        ' final defaults.
        BigConfig_Mains = New BigConfig(InitValue_Config_Mains, Addr_Config_Mains, 45, "Config_Mains")
        ' 23 is the Timer upper bound 22 plus one. Each construction passes the array, a start
        ' address, a count and a name that repeats the array's suffix.
        BigConfig_Timer = New BigConfig(InitValue_Config_Timer, Addr_Config_Timer, 23, "Config_Timer")
        ' 67 is 66 + 1 for Engine. The counts 72, 74 and 8 on the next lines follow the same rule
        ' for Gen, Load and Switch.
        BigConfig_Engine = New BigConfig(InitValue_Config_Engine, Addr_Config_Engine, 67, "Config_Engine")
        BigConfig_Gen = New BigConfig(InitValue_Config_Gen, Addr_Config_Gen, 72, "Config_Gen")
        BigConfig_Load = New BigConfig(InitValue_Config_Load, Addr_Config_Load, 74, "Config_Load")
        BigConfig_Switch = New BigConfig(InitValue_Config_Switch, Addr_Config_Switch, 8, "Config_Switch")
        ' 78 for Module and 82 for Start are 77 + 1 and 81 + 1.
        BigConfig_Module = New BigConfig(InitValue_Config_Module, Addr_Config_Module, 78, "Config_Module")
        BigConfig_Start = New BigConfig(InitValue_Config_Start, Addr_Config_Start, 82, "Config_Start")
        ' 257 is 256 + 1, which takes in both channel copies at 159 to 256 as well as the three
        ' earlier 49-word blocks.
        BigConfig_Sensor = New BigConfig(InitValue_Config_Sensor, Addr_Config_Sensor, 257, "Config_Sensor")
        ' 225 is 15 × 15, the fifteen Input blocks of fifteen words each.
        BigConfig_Input = New BigConfig(InitValue_Config_Input, Addr_Config_Input, 225, "Config_Input")
        ' 186 is 185 + 1, which includes the 165 trailing zeros of Output.
        BigConfig_Output = New BigConfig(InitValue_Config_Output, Addr_Config_Output, 186, "Config_Output")
        ' Content1, Content2 and Content3 each get count 13 and their own Addr_Config_ start.
        ' Their arrays hold the same defaults but are separate arrays.
        BigConfig_Content1 = New BigConfig(InitValue_Config_Content1, Addr_Config_Content1, 13, "Config_Content1")
        BigConfig_Content2 = New BigConfig(InitValue_Config_Content2, Addr_Config_Content2, 13, "Config_Content2")
        BigConfig_Content3 = New BigConfig(InitValue_Config_Content3, Addr_Config_Content3, 13, "Config_Content3")
        ' 170 is 169 + 1 for Sync, reaching the seven trailing zeros at 163 to 169.
        BigConfig_Sync = New BigConfig(InitValue_Config_Sync, Addr_Config_Sync, 170, "Config_Sync")
        ' 5000 plus 241, the last index, gives 5241, the top of the range in the header comment.
        ' 242 is the element count, one more than that last offset.
        BigConfig_EXPInput = New BigConfig(InitValue_Config_EXPInput, 5000UI, 242, "Config_EXPInput")
        ' 34 elements cover 6000 to 6033.
        BigConfig_EXPOutput = New BigConfig(InitValue_Config_EXPOutput, 6000UI, 34, "Config_EXPOutput")
        ' The expansion blocks take literal start addresses, while the blocks above take
        ' Addr_Config_ values. Only these literals and the header comments record where each
        ' expansion block lands.
        BigConfig_EXPAIN24_1 = New BigConfig(InitValue_Config_EXPAIN24_1, 7000UI, 498, "Config_EXPAIN24_1")
        ' 7498 is 7000 plus the 498 words of EXPAIN24_1, so this block starts on the address right
        ' after the first 24-channel block ends. Resizing EXPAIN24_1 moves that boundary, and this
        ' literal does not follow it on its own.
        BigConfig_EXPAIN24_2 = New BigConfig(InitValue_Config_EXPAIN24_2, 7498UI, 518, "Config_EXPAIN24_2")
        ' 394 elements run from 8100 to 8493. 8100 is not contiguous with 8015, the last address
        ' of the AIN24_2 block.
        BigConfig_EXPAIN8 = New BigConfig(InitValue_Config_EXPAIN8, 8100UI, 394, "Config_EXPAIN8")


    End Sub


End Module
