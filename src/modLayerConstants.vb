''' <summary>
''' Declares module-wide Color fields and Integer constants whose names pair up by suffix, such as
''' colUFront and lyUFront. The colors are Friend fields rather than constants, because a Color
''' structure cannot be a Const, so any code in the assembly can reassign one at run time and every
''' later reader sees the new value. The integers are compile-time constants and every one is
''' distinct, so each can serve as a unique key. The colors repeat freely, so a color alone does not
''' identify a piece.
''' </summary>
Module modLayerConstants
    ''' <summary>
    ''' The upper and lower sets reuse the same colors: colUFront and colLFront are both DarkBlue,
    ''' and colUBack and colLBack are both DarkGreen.
    ''' </summary>
    Friend colUFront As Color = Color.DarkBlue
    Friend colUBack As Color = Color.DarkGreen
    Friend colUSFront As Color = Color.DarkRed
    Friend colUSBack As Color = Color.DarkOrchid
    ''' <summary>
    ''' DarkOrchid and DarkRed are swapped relative to colUSFront and colUSBack, so the two side
    ''' pairs differ only in which color goes to front and which to back.
    ''' </summary>
    Friend colUSSFront As Color = Color.DarkOrchid
    Friend colUSSBack As Color = Color.DarkRed
    ''' <summary>
    ''' The UC and LC center colors are identical, DarkGoldenrod for the front and CornflowerBlue
    ''' for the back.
    ''' </summary>
    Friend colUCFront As Color = Color.DarkGoldenrod
    Friend colUCBack As Color = Color.CornflowerBlue
    Friend colLCFront As Color = Color.DarkGoldenrod
    Friend colLCBack As Color = Color.CornflowerBlue
    Friend colLFront As Color = Color.DarkBlue
    Friend colLBack As Color = Color.DarkGreen
    Friend colLSFront As Color = Color.DarkRed
    Friend colLSBack As Color = Color.DarkOrchid
    ''' <summary>
    ''' The lower SS pair repeats the center colors rather than the side colors used by the upper SS
    ''' pair.
    ''' </summary>
    Friend colLSSFront As Color = Color.DarkGoldenrod
    Friend colLSSBack As Color = Color.CornflowerBlue
    Friend colYFront As Color = Color.DarkOrchid
    Friend colYBack As Color = Color.DarkRed
    Friend colYSFront As Color = Color.DarkGoldenrod
    Friend colYSBack As Color = Color.CornflowerBlue
    Friend colUSleeve As Color = Color.DarkBlue
    Friend colSleeve As Color = Color.DarkGreen
    Friend colCuff As Color = Color.DarkRed
    Friend colPlacket As Color = Color.DarkOrchid
    Friend colSleeveShort As Color = Color.DarkSalmon
    Friend colSleeveShortBack As Color = Color.DarkOrange
    Friend colSleeveGusset As Color = Color.DarkKhaki
    Friend colLSleeve As Color = Color.DarkOrange
    Friend colLtSleeve As Color = Color.DarkKhaki
    Friend colRtSleeve As Color = Color.DarkOrange
    Friend colFacingFront As Color = Color.DarkOrchid
    Friend colFacingBack As Color = Color.DarkRed
    Friend colUCollar As Color = Color.DarkOrchid
    Friend colLCollar As Color = Color.DarkRed
    Friend colCollarPlacket As Color = Color.DarkGreen
    Friend colLPocket As Color = Color.DarkRed
    Friend colLSPocket As Color = Color.LightBlue
    Friend colPocketBag As Color = Color.DarkOrchid
    Friend colPocket1 As Color = Color.DarkOrchid
    Friend colPocket2 As Color = Color.DarkBlue
    Friend colPocket3 As Color = Color.DarkGreen
    Friend colPocket4 As Color = Color.DarkSalmon
    Friend colPocket5 As Color = Color.DarkSlateGray
    Friend colPocket6 As Color = Color.DarkSlateBlue
    Friend colPocket7 As Color = Color.DarkSeaGreen
    Friend colPocket8 As Color = Color.DarkViolet
    ''' <summary>
    ''' The A pocket colors use the same eight colors as colPocket1 to colPocket8, in reverse order.
    ''' For example, colPocket1A takes colPocket8's DarkViolet and colPocket8A takes colPocket1's
    ''' DarkOrchid.
    ''' </summary>
    Friend colPocket1A As Color = Color.DarkViolet
    Friend colPocket2A As Color = Color.DarkSeaGreen
    Friend colPocket3A As Color = Color.DarkSlateBlue
    Friend colPocket4A As Color = Color.DarkSlateGray
    Friend colPocket5A As Color = Color.DarkSalmon
    Friend colPocket6A As Color = Color.DarkGreen
    Friend colPocket7A As Color = Color.DarkBlue
    Friend colPocket8A As Color = Color.DarkOrchid
    ''' <summary>
    ''' Each flap color equals the A pocket color with the same number, not the plain pocket color;
    ''' colFlap3 and colPocket3A are both DarkSlateBlue, while colPocket3 is DarkGreen.
    ''' </summary>
    Friend colFlap1 As Color = Color.DarkViolet
    Friend colFlap2 As Color = Color.DarkSeaGreen
    Friend colFlap3 As Color = Color.DarkSlateBlue
    Friend colFlap4 As Color = Color.DarkSlateGray
    Friend colFlap5 As Color = Color.DarkSalmon
    Friend colFlap6 As Color = Color.DarkGreen
    Friend colFlap7 As Color = Color.DarkBlue
    Friend colFlap8 As Color = Color.DarkOrchid
    Friend colWaistband As Color = Color.DarkOrchid
    Friend colBWaistband As Color = Color.DarkRed
    Friend colRuffle As Color = Color.DarkCyan
    Friend colStraps As Color = Color.CornflowerBlue
    Friend colBTrain As Color = Color.DarkOrchid
    Friend colFBelt As Color = Color.DarkRed
    Friend colBPeplum As Color = Color.DarkOrchid
    Friend colTrim1 As Color = Color.DarkOrchid
    Friend colTrim2 As Color = Color.DarkRed
    Friend colTrim3 As Color = Color.DarkGreen
    ''' <summary>
    ''' This one color is the only sloper color here, although five sloper constants are declared at
    ''' the end of the module.
    ''' </summary>
    Friend colSloper As Color = Color.DeepPink
    ''' <summary>
    ''' lyText sits well below the 100 to 178 block used by the piece constants, so it cannot
    ''' collide with any of them.
    ''' </summary>
    Friend Const lyText As Integer = 15
    ''' <summary>
    ''' The piece values run without gaps from 100 to 178. A Const value is substituted into
    ''' referencing code when it is compiled, so renumbering one changes every use after a rebuild.
    ''' Adding after 178 leaves the existing values untouched.
    ''' </summary>
    Friend Const lyUFront As Integer = 100
    Friend Const lyUCFront As Integer = 101
    Friend Const lyUSFront As Integer = 102
    Friend Const lyUSSFront As Integer = 103
    Friend Const lyUBack As Integer = 104
    Friend Const lyUSBack As Integer = 105
    Friend Const lyUSSBack As Integer = 106
    Friend Const lyUCBack As Integer = 107
    Friend Const lyLFront As Integer = 108
    Friend Const lyLSFront As Integer = 109
    Friend Const lyLSSFront As Integer = 110
    Friend Const lyLCFront As Integer = 111
    Friend Const lyLBack As Integer = 112
    Friend Const lyLSBack As Integer = 113
    Friend Const lyLSSBack As Integer = 114
    Friend Const lyLCBack As Integer = 115
    Friend Const lyUCollar As Integer = 116
    Friend Const lyLCollar As Integer = 117
    Friend Const lyCollarPlacket As Integer = 118
    Friend Const lySleeve As Integer = 119
    Friend Const lyUSleeve As Integer = 120
    Friend Const lyLSleeve As Integer = 121
    Friend Const lyLtSleeve As Integer = 122
    Friend Const lyRtSleeve As Integer = 123
    Friend Const lyCuff As Integer = 124
    Friend Const lyPlacket As Integer = 125
    Friend Const lySleeveShort As Integer = 126
    Friend Const lySleeveShortBack As Integer = 127
    Friend Const lySleeveGusset As Integer = 128
    Friend Const lyFacingFront As Integer = 129
    Friend Const lyFacingBack As Integer = 130
    Friend Const lyYFront As Integer = 131
    Friend Const lyYBack As Integer = 132
    Friend Const lyYSFront As Integer = 133
    Friend Const lyYSBack As Integer = 134
    Friend Const lyWaistband As Integer = 135
    Friend Const lyBWaistband As Integer = 136
    ''' <summary>
    ''' lyTieWaistband and the band constants that follow, through lyShoulderBand, have no matching
    ''' col field in this module.
    ''' </summary>
    Friend Const lyTieWaistband As Integer = 137
    Friend Const lyNecklineBand As Integer = 138
    Friend Const lyArmholeBand As Integer = 139
    Friend Const lyHipBand As Integer = 140
    Friend Const lyShoulderBand As Integer = 141
    Friend Const lyRuffle As Integer = 142
    Friend Const lyStraps As Integer = 143
    Friend Const lyFBelt As Integer = 144
    ''' <summary>
    ''' Only the front belt has a color field (colFBelt); lyBBelt has none.
    ''' </summary>
    Friend Const lyBBelt As Integer = 145
    Friend Const lyBTrain As Integer = 146
    Friend Const lyLPocket As Integer = 147
    Friend Const lyLSPocket As Integer = 148
    Friend Const lyPocketBag As Integer = 149
    Friend Const lyPocket1 As Integer = 150
    Friend Const lyPocket2 As Integer = 151
    Friend Const lyPocket3 As Integer = 152
    Friend Const lyPocket4 As Integer = 153
    Friend Const lyPocket5 As Integer = 154
    Friend Const lyPocket6 As Integer = 155
    Friend Const lyPocket7 As Integer = 156
    Friend Const lyPocket8 As Integer = 157
    Friend Const lyPocket1A As Integer = 158
    Friend Const lyPocket2A As Integer = 159
    Friend Const lyPocket3A As Integer = 160
    Friend Const lyPocket4A As Integer = 161
    Friend Const lyPocket5A As Integer = 162
    Friend Const lyPocket6A As Integer = 163
    Friend Const lyPocket7A As Integer = 164
    Friend Const lyPocket8A As Integer = 165
    Friend Const lyFlap1 As Integer = 166
    Friend Const lyFlap2 As Integer = 167
    Friend Const lyFlap3 As Integer = 168
    Friend Const lyFlap4 As Integer = 169
    Friend Const lyFlap5 As Integer = 170
    Friend Const lyFlap6 As Integer = 171
    Friend Const lyFlap7 As Integer = 172
    Friend Const lyFlap8 As Integer = 173
    Friend Const lyTrim1 As Integer = 174
    Friend Const lyTrim2 As Integer = 175
    Friend Const lyTrim3 As Integer = 176
    ''' <summary>
    ''' lyLayout and lyImage close the contiguous block at 177 and 178, and neither has a color
    ''' field.
    ''' </summary>
    Friend Const lyLayout As Integer = 177
    Friend Const lyImage As Integer = 178
    ''' <summary>
    ''' The sloper constants start at 195, leaving 179 to 194 unassigned, and end at 199.
    ''' </summary>
    Friend Const lySloperFront As Integer = 195
    Friend Const lySloperBack As Integer = 196
    Friend Const lySloperLowerFront As Integer = 197
    Friend Const lySloperLowerBack As Integer = 198
    Friend Const lySloperSleeve As Integer = 199

End Module
