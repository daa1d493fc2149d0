Partial Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Positions step by exactly 3956: Value01 is 442508 and ValueN is 442508 + (N - 1) * 3956, so
    ''' Value50 is 442508 + 49 * 3956 = 636352.
    ''' </summary>
    Private Sub InitializeValues()
        ' Integer literals convert to text on assignment, so Value01 becomes "442508"; this only
        ' compiles with Option Strict Off.
        Value01 = 442508
        Value02 = 446464
        Value03 = 450420
        Value04 = 454376
        Value05 = 458332
        Value06 = 462288
        Value07 = 466244
        Value08 = 470200
        Value09 = 474156
        Value10 = 478112
        Value11 = 482068
        Value12 = 486024
        Value13 = 489980
        Value14 = 493936
        Value15 = 497892
        Value16 = 501848
        Value17 = 505804
        Value18 = 509760
        Value19 = 513716
        Value20 = 517672
        Value21 = 521628
        Value22 = 525584
        Value23 = 529540
        Value24 = 533496
        Value25 = 537452
        Value26 = 541408
        Value27 = 545364
        Value28 = 549320
        Value29 = 553276
        Value30 = 557232
        Value31 = 561188
        Value32 = 565144
        Value33 = 569100
        Value34 = 573056
        Value35 = 577012
        Value36 = 580968
        Value37 = 584924
        Value38 = 588880
        Value39 = 592836
        Value40 = 596792
        Value41 = 600748
        Value42 = 604704
        Value43 = 608660
        Value44 = 612616
        Value45 = 616572
        Value46 = 620528
        Value47 = 624484
        Value48 = 628440
        Value49 = 632396
        Value50 = 636352
    End Sub
End Class
