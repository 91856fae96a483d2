' Declares a flat table of named Integer identifiers, one Friend Const per name, inside a Module
' so that code elsewhere in the assembly can use a bare name such as IDS_TFM_ATLOPT_FORWARD
' wherever the Includes namespace is imported. The module holds no state and no methods, and
' nothing is read at run time. Each constant is a compile-time literal that the compiler
' substitutes at every use, so a changed value takes effect only once the code using it is
' rebuilt. Names are grouped by the stem after IDS_, and values mostly climb by one within a
' group. Several numbers are skipped, though, and some names hold values far from their
' neighbours, so a line's position says nothing about its number.
Namespace Includes

Module ScriptRc

#Region " Script resources "
'** This module contains the IDS_ constants used by LORVILOR Scripts **

'*** DO NOT MODIFY ***

' Script resources (Generated from tfm.rc)
Friend Const IDS_TFM_VERNUM_NOT_INSTALL          As Integer = 17405
''' <summary>
''' The ATLCAR run starts here at 17406 and reaches 17426 at STRAIGHT_KERB, with 17409 skipped
''' between SAME_LINE_TYPE and NO_CMB_LINES. Every value is written as a literal rather than counted
''' from the line above, so a name inserted mid-run needs a number of its own. Renumbering the lines
''' below it would change what existing users of those names receive after a rebuild. Visual Basic
''' also accepts two constants with the same value without complaint, so distinct numbers rest on
''' these literals alone.
''' </summary>
Friend Const IDS_TFM_ATLCAR_TOOFEW_LINES         As Integer = 17406
Friend Const IDS_TFM_ATLCAR_TWO_LINES            As Integer = 17407
Friend Const IDS_TFM_ATLCAR_SAME_LINE_TYPE       As Integer = 17408
Friend Const IDS_TFM_ATLCAR_NO_CMB_LINES         As Integer = 17410
''' <summary>
''' PAR_CARWAYS_ARC (17411) and PAR_CARWAYS (17412) are adjacent, as are CURVED (17414) and STRAIGHT
''' (17415), but the language ties none of them together. Code that reaches one by adding 1 to the
''' other depends on both literals staying as written. Code that names each constant is unaffected
''' by an edit to either.
''' </summary>
Friend Const IDS_TFM_ATLCAR_PAR_CARWAYS_ARC      As Integer = 17411
Friend Const IDS_TFM_ATLCAR_PAR_CARWAYS          As Integer = 17412
Friend Const IDS_TFM_ATLCAR_NO_SELECTION         As Integer = 17413
Friend Const IDS_TFM_ATLCAR_CURVED               As Integer = 17414
Friend Const IDS_TFM_ATLCAR_STRAIGHT             As Integer = 17415
Friend Const IDS_TFM_ATLCAR_CARRIAGE             As Integer = 17416
''' <summary>
''' The numbered kerb names alternate X then Y. For pair n from 1 to 3 the X name holds 17415 + 2n
''' and the Y name 17416 + 2n, so 2X is 17415 + 4 = 17419 and 2Y is 17420. X_OTHR and Y_OTHR at
''' 17423 and 17424 keep the same step. The step belongs to these literals only; the compiler
''' records no relation between them.
''' </summary>
Friend Const IDS_TFM_ATLCAR_1X_KERB              As Integer = 17417
Friend Const IDS_TFM_ATLCAR_1Y_KERB              As Integer = 17418
Friend Const IDS_TFM_ATLCAR_2X_KERB              As Integer = 17419
Friend Const IDS_TFM_ATLCAR_2Y_KERB              As Integer = 17420
Friend Const IDS_TFM_ATLCAR_3X_KERB              As Integer = 17421
Friend Const IDS_TFM_ATLCAR_3Y_KERB              As Integer = 17422
Friend Const IDS_TFM_ATLCAR_X_OTHR_KERB          As Integer = 17423
Friend Const IDS_TFM_ATLCAR_Y_OTHR_KERB          As Integer = 17424
''' <summary>
''' CURVE_KERB (17425) and STRAIGHT_KERB (17426) close the first ATLCAR run. Five more ATLCAR names
''' sit near the end of the list: ARC_COLLINEAR through LENGTH at 19501 to 19505, plus INC_ANG at
''' 19593. A range test over 17406 to 17426 would not include them.
''' </summary>
Friend Const IDS_TFM_ATLCAR_CURVE_KERB           As Integer = 17425
Friend Const IDS_TFM_ATLCAR_STRAIGHT_KERB        As Integer = 17426
''' <summary>
''' The ALTINF names, spelled ALT rather than ATL, take 17427 to 17430 straight after the ATLCAR
''' run. Visual Basic matches identifiers without regard to letter case but letter for letter
''' otherwise. A reference spelled ATLINF_SRCH_LIST therefore does not bind to these constants.
''' </summary>
Friend Const IDS_TFM_ALTINF_INF_NOT_ASSIGN       As Integer = 17427
Friend Const IDS_TFM_ALTINF_SRCH_LIST            As Integer = 17428
''' <summary>
''' SRCH_LIST, SRCH_LIST_HEAD and SRCH_LIST_CNT form a consecutive triple, 17428 to 17430, and the
''' KEL2_LIST triple repeats that shape eight higher at 17436 to 17438. The GENERIC group
''' interleaves its two triples instead. There the step from a LIST name to its HEAD name is 2
''' rather than 1.
''' </summary>
Friend Const IDS_TFM_ALTINF_SRCH_LIST_HEAD       As Integer = 17429
Friend Const IDS_TFM_ALTINF_SRCH_LIST_CNT        As Integer = 17430	'  PLEASE USE THE SAME ID AS ATL INFLUENCE THROUGH THIS FILE!!!
''' <summary>
''' The four CAP names pair an INF and a GEN form for POS and NEG: INF_POS 17431, GEN_POS 17432,
''' INF_NEG 17433, GEN_NEG 17434. Within this block a NEG name is its POS name plus 2. LST_REDUND
''' (17435) then separates them from the KEL2 triple.
''' </summary>
Friend Const IDS_TFM_ATLINFKEL_CAP_INF_POS       As Integer = 17431
Friend Const IDS_TFM_ATLINFKEL_CAP_GEN_POS       As Integer = 17432
Friend Const IDS_TFM_ATLINFKEL_CAP_INF_NEG       As Integer = 17433
Friend Const IDS_TFM_ATLINFKEL_CAP_GEN_NEG       As Integer = 17434
Friend Const IDS_TFM_ATLINFKEL_LST_REDUND        As Integer = 17435
Friend Const IDS_TFM_ATLINFKEL_KEL2_LIST         As Integer = 17436
Friend Const IDS_TFM_ATLINFKEL_KEL2_LIST_HEAD    As Integer = 17437
Friend Const IDS_TFM_ATLINFKEL_KEL2_LIST_CNT     As Integer = 17438 '  PLEASE USE THE SAME ID AS ATL INFLUENCE THROUGH THIS FILE!!!
''' <summary>
''' ASS_INF_AREA (17439) sits one below ATLMAIN_MODEL_NAME (17440), so the blocks from 17406 to
''' 17439 form one unbroken span except for 17409.
''' </summary>
Friend Const IDS_TFM_ATLINFKEL_ASS_INF_AREA      As Integer = 17439
Friend Const IDS_TFM_ATLMAIN_MODEL_NAME          As Integer = 17440
''' <summary>
''' AUS through OTH run from 17441 to 17453, with 17448 skipped between MAL (17447) and NOR (17449).
''' The ATLMAIN stem reappears for SA at 19145 and EURO at 19498. Code that needs one of these names
''' has to reference it directly rather than count on from AUS.
''' </summary>
Friend Const IDS_TFM_ATLMAIN_AUS                 As Integer = 17441
Friend Const IDS_TFM_ATLMAIN_CHI                 As Integer = 17442
Friend Const IDS_TFM_ATLMAIN_FIN                 As Integer = 17443
Friend Const IDS_TFM_ATLMAIN_IND                 As Integer = 17444
Friend Const IDS_TFM_ATLMAIN_ITA                 As Integer = 17445
Friend Const IDS_TFM_ATLMAIN_KOR                 As Integer = 17446
Friend Const IDS_TFM_ATLMAIN_MAL                 As Integer = 17447
Friend Const IDS_TFM_ATLMAIN_NOR                 As Integer = 17449
Friend Const IDS_TFM_ATLMAIN_SWE                 As Integer = 17450
Friend Const IDS_TFM_ATLMAIN_UK                  As Integer = 17451
Friend Const IDS_TFM_ATLMAIN_USA                 As Integer = 17452
Friend Const IDS_TFM_ATLMAIN_OTH                 As Integer = 17453
''' <summary>
''' From NO_DIAG at 17454 the values climb one at a time to INF_FILE_GEN at 17464, then skip 17465
''' before INF_FILE_SURF (17466). PROC_INF (17456) and PROC_INF_FRMT (17457) are neighbours, but
''' PROC_INF_PARAM is 17522, so the three PROC_INF names do not form one block.
''' </summary>
Friend Const IDS_TFM_ATLMAIN_NO_DIAG             As Integer = 17454
Friend Const IDS_TFM_ATLMAIN_OP_LOAD             As Integer = 17455
Friend Const IDS_TFM_ATLMAIN_PROC_INF            As Integer = 17456
Friend Const IDS_TFM_ATLMAIN_PROC_INF_FRMT       As Integer = 17457
''' <summary>
''' LESS_MIN_INF (17458) and GRTR_MIN_INF (17459) are compile-time constants, so both can serve as
''' Case labels in one Select Case. Visual Basic accepts overlapping Case values and runs the first
''' match. Keeping such pairs distinct therefore depends on these two literals.
''' </summary>
Friend Const IDS_TFM_ATLMAIN_LESS_MIN_INF        As Integer = 17458
Friend Const IDS_TFM_ATLMAIN_GRTR_MIN_INF        As Integer = 17459
Friend Const IDS_TFM_ATLMAIN_SECOND_PASS         As Integer = 17460
Friend Const IDS_TFM_ATLMAIN_INF_FILE_NOT        As Integer = 17461
Friend Const IDS_TFM_ATLMAIN_INF_FILE_NAME       As Integer = 17462
Friend Const IDS_TFM_ATLMAIN_ANL_INF_SURF        As Integer = 17463
Friend Const IDS_TFM_ATLMAIN_INF_FILE_GEN        As Integer = 17464
Friend Const IDS_TFM_ATLMAIN_INF_FILE_SURF       As Integer = 17466
Friend Const IDS_TFM_ATLMAIN_INF_FILE_PRSNT      As Integer = 17467
Friend Const IDS_TFM_ATLMAIN_READ_INF            As Integer = 17468
''' <summary>
''' DELETE_LOADS (17469) is followed by DELTE_LOAD_OPTS (17470) and DELTE_LOAD_ATRB (17471).
''' References must copy the spelling exactly, since the language ignores case but not letters.
''' DELETE_LOAD_OPTS does not refer to 17470.
''' </summary>
Friend Const IDS_TFM_ATLMAIN_DELETE_LOADS        As Integer = 17469
Friend Const IDS_TFM_ATLMAIN_DELTE_LOAD_OPTS     As Integer = 17470
Friend Const IDS_TFM_ATLMAIN_DELTE_LOAD_ATRB     As Integer = 17471
''' <summary>
''' BAD_PARAM_NUM to LOAD_DEFINE run from 17472 to 17474, and 17475 is skipped before OUT_FILE_FAIL
''' (17476). Later, 17480 is skipped between CANT_FIND_FILEA (17479) and CANT_FIND_FILEB (17481), so
''' the A and B forms are two apart.
''' </summary>
Friend Const IDS_TFM_ATLMAIN_BAD_PARAM_NUM       As Integer = 17472
Friend Const IDS_TFM_ATLMAIN_READ_LOAD_DEFS      As Integer = 17473
Friend Const IDS_TFM_ATLMAIN_LOAD_DEFINE         As Integer = 17474
Friend Const IDS_TFM_ATLMAIN_OUT_FILE_FAIL       As Integer = 17476
Friend Const IDS_TFM_ATLMAIN_MORE_INFO           As Integer = 17477
Friend Const IDS_TFM_ATLMAIN_LOAD_FILE_FAIL      As Integer = 17478
Friend Const IDS_TFM_ATLMAIN_CANT_FIND_FILEA     As Integer = 17479
Friend Const IDS_TFM_ATLMAIN_CANT_FIND_FILEB     As Integer = 17481
Friend Const IDS_TFM_ATLMAIN_ANL_WITH_OPT        As Integer = 17482
Friend Const IDS_TFM_ATLMAIN_TAB_FILENAME        As Integer = 17483
''' <summary>
''' UNITS_UNDEF (17484) and NO_ATL_KEY (17485) are adjacent, but NO_VALID_KEY jumps to 17489. That
''' leaves 17486 to 17488 without a constant in this list, and 17490 is skipped again before DES at
''' 17491.
''' </summary>
Friend Const IDS_TFM_ATLMAIN_UNITS_UNDEF         As Integer = 17484
Friend Const IDS_TFM_ATLMAIN_NO_ATL_KEY          As Integer = 17485
Friend Const IDS_TFM_ATLMAIN_NO_VALID_KEY        As Integer = 17489
''' <summary>
''' The fifteen names from DES to DES_LOAD_KERB_INFLU cover every non-empty combination of DES,
''' LOAD, KERB and INFLU, but the numbers are not additive. Taking 17490 as a base, DES is +1 and
''' LOAD is +2, yet DES_LOAD is +5 (17495), not +3, and +3 already belongs to KERB (17493). A
''' combination has to be picked by its full name, because summing the single-word offsets lands on
''' a different constant.
''' </summary>
Friend Const IDS_TFM_ATLMAIN_DES                 As Integer = 17491
Friend Const IDS_TFM_ATLMAIN_LOAD                As Integer = 17492
Friend Const IDS_TFM_ATLMAIN_KERB                As Integer = 17493
Friend Const IDS_TFM_ATLMAIN_DES_LOAD            As Integer = 17495
Friend Const IDS_TFM_ATLMAIN_DES_KERB            As Integer = 17497
Friend Const IDS_TFM_ATLMAIN_LOAD_KERB           As Integer = 17498
Friend Const IDS_TFM_ATLMAIN_DES_LOAD_KERB       As Integer = 17499
''' <summary>
''' The INFLU half starts at 17501 after 17500 is skipped, and 17508 is skipped too, so
''' DES_LOAD_KERB_INFLU is 17509. Its order differs from the block above. DES_LOAD_INFLU (17504)
''' comes before KERB_INFLU (17505), whereas DES_LOAD (17495) comes after KERB (17493), so the same
''' offset from the block head does not give the matching combination in both halves.
''' </summary>
Friend Const IDS_TFM_ATLMAIN_INFLU               As Integer = 17501
Friend Const IDS_TFM_ATLMAIN_DES_INFLU           As Integer = 17502
Friend Const IDS_TFM_ATLMAIN_LOAD_INFLU          As Integer = 17503
Friend Const IDS_TFM_ATLMAIN_DES_LOAD_INFLU      As Integer = 17504
Friend Const IDS_TFM_ATLMAIN_KERB_INFLU          As Integer = 17505
Friend Const IDS_TFM_ATLMAIN_DES_KERB_INFLU      As Integer = 17506
Friend Const IDS_TFM_ATLMAIN_LOAD_KERB_INFLU     As Integer = 17507
Friend Const IDS_TFM_ATLMAIN_DES_LOAD_KERB_INFLU As Integer = 17509
''' <summary>
''' PARAMS_NOT_SET (17510) and PARAMS_NOT_SET_AMEND (17511) differ only in the suffix. From here the
''' values run without a skip to NO_INF_DEF at 17520, 17521 is skipped before PROC_INF_PARAM
''' (17522), and ATLMAIN ends at DEVELOPMENT (17524).
''' </summary>
Friend Const IDS_TFM_ATLMAIN_PARAMS_NOT_SET      As Integer = 17510
Friend Const IDS_TFM_ATLMAIN_PARAMS_NOT_SET_AMEND       As Integer = 17511
Friend Const IDS_TFM_ATLMAIN_PLS_SAVE_MODEL      As Integer = 17512
Friend Const IDS_TFM_ATLMAIN_CALC_OPT_LOAD       As Integer = 17513
Friend Const IDS_TFM_ATLMAIN_BAD_FILENAME        As Integer = 17514
Friend Const IDS_TFM_ATLMAIN_NO_BRACKETS         As Integer = 17515
Friend Const IDS_TFM_ATLMAIN_MUST_LOAD_FILE      As Integer = 17516
Friend Const IDS_TFM_ATLMAIN_WARN_CAUSE_BRO      As Integer = 17517
Friend Const IDS_TFM_ATLMAIN_ONLY_PRESENT        As Integer = 17518
Friend Const IDS_TFM_ATLMAIN_WARN_CAUSE_ASSHTO   As Integer = 17519
Friend Const IDS_TFM_ATLMAIN_NO_INF_DEF          As Integer = 17520
Friend Const IDS_TFM_ATLMAIN_PROC_INF_PARAM      As Integer = 17522
Friend Const IDS_TFM_ATLMAIN_UNITS_UNSUP         As Integer = 17523
Friend Const IDS_TFM_ATLMAIN_DEVELOPMENT         As Integer = 17524
''' <summary>
''' ATLOPT runs without a skip from FORWARD at 17525 to TEXT_FILE at 17538, directly after
''' ATLMAIN_DEVELOPMENT. ATLOPTADV then continues from 17539 to 17547.
''' </summary>
Friend Const IDS_TFM_ATLOPT_FORWARD              As Integer = 17525
Friend Const IDS_TFM_ATLOPT_REVERSE              As Integer = 17526
Friend Const IDS_TFM_ATLOPT_FILE_DIAG_TITLE      As Integer = 17527
Friend Const IDS_TFM_ATLOPT_READING_FILE         As Integer = 17528
Friend Const IDS_TFM_ATLOPT_VEHICLES_ALL         As Integer = 17529
Friend Const IDS_TFM_ATLOPT_NO_VEHICLE_FILE      As Integer = 17530
Friend Const IDS_TFM_ATLOPT_INVAL_VEHICLE_LST    As Integer = 17531
Friend Const IDS_TFM_ATLOPT_INVAL_VEHICLE        As Integer = 17532
Friend Const IDS_TFM_ATLOPT_INVAL_VEHICLE_DRCT   As Integer = 17533
''' <summary>
''' The numeric checks follow a LONG/TRAN layout: NOT_NUMERIC is 17534 for LONG and 17535 for TRAN,
''' and NOT_POS is 17536 and 17537. Within this block a TRAN name is its LONG name plus 1, and a
''' NOT_POS name is its NOT_NUMERIC name plus 2.
''' </summary>
Friend Const IDS_TFM_ATLOPT_LONG_NOT_NUMERIC     As Integer = 17534
Friend Const IDS_TFM_ATLOPT_TRAN_NOT_NUMERIC     As Integer = 17535
Friend Const IDS_TFM_ATLOPT_LONG_NOT_POS         As Integer = 17536
Friend Const IDS_TFM_ATLOPT_TRAN_NOT_POS         As Integer = 17537
Friend Const IDS_TFM_ATLOPT_TEXT_FILE            As Integer = 17538
Friend Const IDS_TFM_ATLOPTADV_INVAL_PARAM       As Integer = 17539
Friend Const IDS_TFM_ATLOPTADV_INVAL_BETA        As Integer = 17540
Friend Const IDS_TFM_ATLOPTADV_INVAL_CURVE       As Integer = 17541
Friend Const IDS_TFM_ATLOPTADV_INVAL_ALTER       As Integer = 17542
Friend Const IDS_TFM_ATLOPTADV_SEL_EXT_FILE      As Integer = 17543
Friend Const IDS_TFM_ATLOPTADV_INP_FILTER        As Integer = 17544
Friend Const IDS_TFM_ATLOPTADV_ALT_KEL           As Integer = 17545
Friend Const IDS_TFM_ATLOPTADV_UDL_LEN           As Integer = 17546
Friend Const IDS_TFM_ATLOPTADV_DYNAM             As Integer = 17547
''' <summary>
''' ATLOPTVEC, ATLUSRADV and DEFBSEC each hold one name, at 17548, 17549 and 17550, continuing the
''' count from ATLOPTADV without a gap.
''' </summary>
Friend Const IDS_TFM_ATLOPTVEC_FILE_NOT_FOUND    As Integer = 17548
Friend Const IDS_TFM_ATLUSRADV_FILE_DIAG_TITLE   As Integer = 17549
Friend Const IDS_TFM_DEFBSEC_FILE_EXISTS         As Integer = 17550
''' <summary>
''' The GRLWIZ steps take consecutive ranges: GRLWIZ1 at 17551 to 17554, GRLWIZ2 at 17555 to 17559,
''' GRLWIZ3 at 17560 to 17564 and GRLWIZ4 at 17565 to 17572. The only number skipped across them is
''' 17562, between INVAL_SKEW (17561) and RADIUS_POS (17563).
''' </summary>
Friend Const IDS_TFM_GRLWIZ1_INIT_NEW_MODEL      As Integer = 17551
Friend Const IDS_TFM_GRLWIZ1_PRE_GRILL_GEN       As Integer = 17552
Friend Const IDS_TFM_GRLWIZ1_PER_CRACK_DEFINE    As Integer = 17553
Friend Const IDS_TFM_GRLWIZ1_PER_CRACK_POS       As Integer = 17554
Friend Const IDS_TFM_GRLWIZ2_LONG_SPACE          As Integer = 17555
Friend Const IDS_TFM_GRLWIZ2_WIDTH_POS           As Integer = 17556
Friend Const IDS_TFM_GRLWIZ2_SPACE_UNDEF         As Integer = 17557
Friend Const IDS_TFM_GRLWIZ2_SPACE_INVAL         As Integer = 17558
Friend Const IDS_TFM_GRLWIZ2_SPACE_INVAL_FRMT    As Integer = 17559
Friend Const IDS_TFM_GRLWIZ3_INVAL_NAN           As Integer = 17560
Friend Const IDS_TFM_GRLWIZ3_INVAL_SKEW          As Integer = 17561
Friend Const IDS_TFM_GRLWIZ3_RADIUS_POS          As Integer = 17563
Friend Const IDS_TFM_GRLWIZ3_RADIUS_GR_ZERO      As Integer = 17564
Friend Const IDS_TFM_GRLWIZ4_INIT_MODEL          As Integer = 17565
Friend Const IDS_TFM_GRLWIZ4_GEN_WAIT            As Integer = 17566
Friend Const IDS_TFM_GRLWIZ4_UNKNOWN_TYPE        As Integer = 17567
Friend Const IDS_TFM_GRLWIZ4_SAVING              As Integer = 17568
Friend Const IDS_TFM_GRLWIZ4_GEN_COMPLETE        As Integer = 17569
Friend Const IDS_TFM_GRLWIZ4_POS_SPAN            As Integer = 17570
Friend Const IDS_TFM_GRLWIZ4_SPAN_LEN            As Integer = 17571
Friend Const IDS_TFM_GRLWIZ4_TRAN_SPACING        As Integer = 17572
''' <summary>
''' LIBLOC spans two regions. CMPLIB_NON_EXIST is 17573, 17574 is skipped, and MATLIB_NON_EXIST and
''' INV_FOLDER take 17575 and 17576. INV_EXT then holds 19800, while SECLIB_NON_EXIST resumes at
''' 17577. Constants are resolved by name, so this order has no effect on values, but the next free
''' number cannot be read as the last line's value plus one.
''' </summary>
Friend Const IDS_TFM_LIBLOC_CMPLIB_NON_EXIST     As Integer = 17573
Friend Const IDS_TFM_LIBLOC_MATLIB_NON_EXIST     As Integer = 17575
Friend Const IDS_TFM_LIBLOC_INV_FOLDER           As Integer = 17576
Friend Const IDS_TFM_LIBLOC_INV_EXT              As Integer = 19800
Friend Const IDS_TFM_LIBLOC_SECLIB_NON_EXIST     As Integer = 17577
''' <summary>
''' MATLIB_LOC (17578) comes before CMPLIB_LOC (17579), although CMPLIB_NON_EXIST (17573) comes
''' before MATLIB_NON_EXIST (17575). The MAT and CMP forms therefore keep no fixed offset across
''' this group.
''' </summary>
Friend Const IDS_TFM_LIBLOC_MATLIB_LOC           As Integer = 17578
Friend Const IDS_TFM_LIBLOC_CMPLIB_LOC           As Integer = 17579
''' <summary>
''' LORVILOR_MAT_FILT through USER_CMP_FILT take 17580 to 17583, and MATLOC follows at once with
''' 17584 to 17586. MATLOC_MATLIB_NON_EXIST (17584) and LIBLOC_MATLIB_NON_EXIST (17575) share a
''' suffix but are separate constants.
''' </summary>
Friend Const IDS_TFM_LIBLOC_LORVILOR_MAT_FILT       As Integer = 17580
Friend Const IDS_TFM_LIBLOC_USER_MAT_FILT        As Integer = 17581
Friend Const IDS_TFM_LIBLOC_CMP_FILT             As Integer = 17582
Friend Const IDS_TFM_LIBLOC_USER_CMP_FILT        As Integer = 17583
Friend Const IDS_TFM_MATLOC_MATLIB_NON_EXIST     As Integer = 17584
Friend Const IDS_TFM_MATLOC_MAT_UNKOWN           As Integer = 17585
Friend Const IDS_TFM_MATLOC_UNITS_UNKOWN         As Integer = 17586
''' <summary>
''' PRESTR runs from BEAM at 17587 to PLS_INC at 17613 with no skip. It then skips 17614 and 17615
''' before INV_TEND_FORCE (17616) and 17617 before TEN_FORCE_ZERO (17618). Two more PRESTR names,
''' TENDON (18729) and SOLID (18828), sit near the end of the list.
''' </summary>
Friend Const IDS_TFM_PRESTR_BEAM               As Integer = 17587
Friend Const IDS_TFM_PRESTR_PLN_STRESS           As Integer = 17588
''' <summary>
''' END_ONE (17589), END_TWO (17590) and BOTH_ENDS (17591) are consecutive, so BOTH_ENDS cannot be
''' formed from the other two values. The three are independent keys.
''' </summary>
Friend Const IDS_TFM_PRESTR_END_ONE              As Integer = 17589
Friend Const IDS_TFM_PRESTR_END_TWO              As Integer = 17590
Friend Const IDS_TFM_PRESTR_BOTH_ENDS            As Integer = 17591
Friend Const IDS_TFM_PRESTR_SEL_SPREAD           As Integer = 17592
Friend Const IDS_TFM_PRESTR_EXCL_NOT_INST        As Integer = 17593
Friend Const IDS_TFM_PRESTR_EXCL_CANT_CONECT     As Integer = 17594
Friend Const IDS_TFM_PRESTR_TOO_FEW_LINES        As Integer = 17595
Friend Const IDS_TFM_PRESTR_NON_ECCENTRIC        As Integer = 17596
Friend Const IDS_TFM_PRESTR_MUST_HAVE_GEO_ASS    As Integer = 17597
Friend Const IDS_TFM_PRESTR_NO_LINES_SEL         As Integer = 17598
''' <summary>
''' TOO_MANY_POINTS (17599) and TOO_MANY_PNTS_REDEF (17601) spell the stem differently, with
''' GEN_LOAD_FAIL between them at 17600. A text search on one spelling does not find the other.
''' </summary>
Friend Const IDS_TFM_PRESTR_TOO_MANY_POINTS      As Integer = 17599
Friend Const IDS_TFM_PRESTR_GEN_LOAD_FAIL        As Integer = 17600
Friend Const IDS_TFM_PRESTR_TOO_MANY_PNTS_REDEF  As Integer = 17601
Friend Const IDS_TFM_PRESTR_INVAL_JACK           As Integer = 17602
Friend Const IDS_TFM_PRESTR_INVAL_TEND_PNT       As Integer = 17603
Friend Const IDS_TFM_PRESTR_NOT_AN_INT           As Integer = 17604
Friend Const IDS_TFM_PRESTR_TEN_SMPL_LEN         As Integer = 17605
Friend Const IDS_TFM_PRESTR_NOT_STD_TEMP         As Integer = 17606
Friend Const IDS_TFM_PRESTR_UPDATE_GEO           As Integer = 17607
Friend Const IDS_TFM_PRESTR_OPEN_SPRD            As Integer = 17608
Friend Const IDS_TFM_PRESTR_CREATE_SPRD          As Integer = 17609
Friend Const IDS_TFM_PRESTR_WRT_GEO_SPRD         As Integer = 17610
Friend Const IDS_TFM_PRESTR_FILENAME             As Integer = 17611
Friend Const IDS_TFM_PRESTR_OVERWRITE            As Integer = 17612
Friend Const IDS_TFM_PRESTR_PLS_INC              As Integer = 17613
Friend Const IDS_TFM_PRESTR_INV_TEND_FORCE       As Integer = 17616
Friend Const IDS_TFM_PRESTR_TEN_FORCE_ZERO       As Integer = 17618
Friend Const IDS_TFM_PRESTR_PNTS_ON_CABLE        As Integer = 17619
''' <summary>
''' ADDSEC (17620 to 17622) and GENERIC_SECTION (17623 to 17626) continue straight on from
''' PNTS_ON_CABLE (17619). ADDSEC_INVAL_SEC_NAME (17622) and SECPCAL_INVAL_SEC_NAME (17655) share a
''' suffix, but swapping one for the other changes the number passed.
''' </summary>
Friend Const IDS_TFM_ADDSEC_OVRWRT_LIB           As Integer = 17620
Friend Const IDS_TFM_ADDSEC_LIB_CREATED          As Integer = 17621
Friend Const IDS_TFM_ADDSEC_INVAL_SEC_NAME       As Integer = 17622
Friend Const IDS_TFM_GENERIC_SECTION_CONF_OVER   As Integer = 17623
Friend Const IDS_TFM_GENERIC_SECTION_LIB_CREATE  As Integer = 17624
Friend Const IDS_TFM_GENERIC_SECTION_INVAL_DATA  As Integer = 17625
Friend Const IDS_TFM_GENERIC_SECTION_J_VALID     As Integer = 17626
''' <summary>
''' DEFPRESEC takes 17627 to 17632, skips 17633, and ends at GRTR_HALF_BEAM (17634).
''' DEFPRESEC_NO_SEC_LIB (17628) and SECLIB_NO_SEC_LIB (17639) repeat a suffix under two stems with
''' unrelated values.
''' </summary>
Friend Const IDS_TFM_DEFPRESEC_CLOSE_MODEL       As Integer = 17627
Friend Const IDS_TFM_DEFPRESEC_NO_SEC_LIB        As Integer = 17628
Friend Const IDS_TFM_DEFPRESEC_GEN_SEC           As Integer = 17629
Friend Const IDS_TFM_DEFPRESEC_SURF_VOID_GRPD    As Integer = 17630
Friend Const IDS_TFM_DEFPRESEC_GRTR_UPSTND       As Integer = 17631
Friend Const IDS_TFM_DEFPRESEC_GRTR_BEAM         As Integer = 17632
Friend Const IDS_TFM_DEFPRESEC_GRTR_HALF_BEAM    As Integer = 17634
''' <summary>
''' ALL_SEC_DEL holds 18895, far above its DELSEC neighbours FILE_EMPTY (17636) and FILE_NONEXIST
''' (17637). No constant in this list holds 17635, the number between DEFPRESEC's last value and
''' FILE_EMPTY.
''' </summary>
Friend Const IDS_TFM_DELSEC_ALL_SEC_DEL          As Integer = 18895
Friend Const IDS_TFM_DELSEC_FILE_EMPTY           As Integer = 17636
Friend Const IDS_TFM_DELSEC_FILE_NONEXIST        As Integer = 17637
''' <summary>
''' SECLIB runs from 17638 to 17643 without a skip, directly after DELSEC_FILE_NONEXIST (17637), and
''' SECPCAL picks up at 17644.
''' </summary>
Friend Const IDS_TFM_SECLIB_NON_EXIST            As Integer = 17638
Friend Const IDS_TFM_SECLIB_NO_SEC_LIB           As Integer = 17639
Friend Const IDS_TFM_SECLIB_NO_SEC_TYPE          As Integer = 17640
Friend Const IDS_TFM_SECLIB_UNKNOWN_SEC_TYP      As Integer = 17641
Friend Const IDS_TFM_SECLIB_UNKNOWN_SEC          As Integer = 17642
Friend Const IDS_TFM_SECLIB_UNKNOWN_UNITS        As Integer = 17643
Friend Const IDS_TFM_SECPCAL_LEAST_ONE_SURF      As Integer = 17644
Friend Const IDS_TFM_SECPCAL_MUST_SET_UNITS      As Integer = 17645
Friend Const IDS_TFM_SECPCAL_SPLINE_PRESENT      As Integer = 17646
''' <summary>
''' LORVILOR_S_FAIL is 17648; 17647 is skipped after SPLINE_PRESENT.
''' </summary>
Friend Const IDS_TFM_SECPCAL_LORVILOR_S_FAIL        As Integer = 17648
''' <summary>
''' OVER_LOC_LIB (17649) and OVER_SRV_LIB (17652) are each followed by a creation name.
''' SRV_LIB_CREATE is one above its partner at 17653, but LIB_CREATE holds 17265, which is 384 below
''' OVER_LOC_LIB. No constant here holds 17650 or 17651. A test that SECPCAL values lie between
''' 17644 and 17655 would therefore leave LIB_CREATE out.
''' </summary>
Friend Const IDS_TFM_SECPCAL_OVER_LOC_LIB        As Integer = 17649
Friend Const IDS_TFM_SECPCAL_LIB_CREATE          As Integer = 17265
Friend Const IDS_TFM_SECPCAL_OVER_SRV_LIB        As Integer = 17652
Friend Const IDS_TFM_SECPCAL_SRV_LIB_CREATE      As Integer = 17653
''' <summary>
''' NO_PROP_COMP (17654) and INVAL_SEC_NAME (17655) close SECPCAL. The restricted-character name
''' after the next comment takes 19541, and SLBDES1 then resumes the lower count at 17656.
''' </summary>
Friend Const IDS_TFM_SECPCAL_NO_PROP_COMP        As Integer = 17654
Friend Const IDS_TFM_SECPCAL_INVAL_SEC_NAME      As Integer = 17655
' Restricted characters in input title
Friend Const IDS_TFM_RESTRICTED_CHARS_FILNAM     As Integer = 19541
''' <summary>
''' SLBDES1 holds four names from 17656 to 17660, with 17658 skipped after its second name, so the
''' third name is 17659. Its suffixes are used exactly as they stand.
''' </summary>
Friend Const IDS_TFM_SLBDES1_BS8110              As Integer = 17656
Friend Const IDS_TFM_SLBDES1_BS8007              As Integer = 17657
Friend Const IDS_TFM_SLBDES1_BS5400              As Integer = 17659
Friend Const IDS_TFM_SLBDES1_BS5400_APROX        As Integer = 17660
''' <summary>
''' SLBDES2 opens with LAYER1 and LAYER2 at 17661 and 17662 and DEPTH at 17663. The direction names
''' then run XTOP, YTOP, XBOT, YBOT at 17664 to 17667, so a Y name is its X name plus 1 and a BOT
''' name is its TOP name plus 2.
''' </summary>
Friend Const IDS_TFM_SLBDES2_LAYER1              As Integer = 17661
Friend Const IDS_TFM_SLBDES2_LAYER2              As Integer = 17662
Friend Const IDS_TFM_SLBDES2_DEPTH               As Integer = 17663
Friend Const IDS_TFM_SLBDES2_XTOP_DIR            As Integer = 17664
Friend Const IDS_TFM_SLBDES2_YTOP_DIR            As Integer = 17665
Friend Const IDS_TFM_SLBDES2_XBOT_DIR            As Integer = 17666
Friend Const IDS_TFM_SLBDES2_YBOT_DIR            As Integer = 17667
''' <summary>
''' The cover names are not paired by position: TOP_COV is 17668, MIN_BOT_COV 17669, BOT_COV 17670,
''' then 17671 and 17672 are skipped and MIN_TOP_COV is 17673. MIN_BOT_COV sits one below BOT_COV,
''' yet MIN_TOP_COV sits five above TOP_COV, so no fixed offset gives a MIN_ name.
''' </summary>
Friend Const IDS_TFM_SLBDES2_TOP_COV             As Integer = 17668
Friend Const IDS_TFM_SLBDES2_MIN_BOT_COV         As Integer = 17669
Friend Const IDS_TFM_SLBDES2_BOT_COV             As Integer = 17670
Friend Const IDS_TFM_SLBDES2_MIN_TOP_COV         As Integer = 17673
''' <summary>
''' SKEW (17674) is followed by a skip of 17675, then STEEL, GAMMA, KMAX and CONCRETE at 17676 to
''' 17679. 17680 and 17681 are skipped before POS_NUM (17682), and the group ends at NUM_RANGE
''' (17685).
''' </summary>
Friend Const IDS_TFM_SLBDES2_SKEW                As Integer = 17674
Friend Const IDS_TFM_SLBDES2_STEEL               As Integer = 17676
Friend Const IDS_TFM_SLBDES2_GAMMA               As Integer = 17677
Friend Const IDS_TFM_SLBDES2_KMAX                As Integer = 17678
Friend Const IDS_TFM_SLBDES2_CONCRETE            As Integer = 17679
Friend Const IDS_TFM_SLBDES2_POS_NUM             As Integer = 17682
Friend Const IDS_TFM_SLBDES2_NUM                 As Integer = 17683
Friend Const IDS_TFM_SLBDES2_DEPTH_NOT_CONSIST   As Integer = 17684
Friend Const IDS_TFM_SLBDES2_NUM_RANGE           As Integer = 17685
''' <summary>
''' SLBDES3 runs MXT, MYT, MXB, MYB at 17686 to 17689, the same X-before-Y, top-before-bottom order
''' as the SLBDES2 direction names. FINISH and NEXT (17690, 17691) each have a _CAP form two higher
''' (17692, 17693).
''' </summary>
Friend Const IDS_TFM_SLBDES3_MXT                 As Integer = 17686
Friend Const IDS_TFM_SLBDES3_MYT                 As Integer = 17687
Friend Const IDS_TFM_SLBDES3_MXB                 As Integer = 17688
Friend Const IDS_TFM_SLBDES3_MYB                 As Integer = 17689
Friend Const IDS_TFM_SLBDES3_FINISH              As Integer = 17690
Friend Const IDS_TFM_SLBDES3_NEXT                As Integer = 17691
Friend Const IDS_TFM_SLBDES3_FINISH_CAP          As Integer = 17692
Friend Const IDS_TFM_SLBDES3_NEXT_CAP            As Integer = 17693
''' <summary>
''' BAR_DIA (17694) is followed by a skip of 17695. From K_FACT at 17696 the values run without a
''' gap to RESPACE_CAP at 17706.
''' </summary>
Friend Const IDS_TFM_SLBDES3_BAR_DIA             As Integer = 17694
Friend Const IDS_TFM_SLBDES3_K_FACT              As Integer = 17696
Friend Const IDS_TFM_SLBDES3_STEEL_AREA          As Integer = 17697
Friend Const IDS_TFM_SLBDES3_TOP_LAY_X           As Integer = 17698
Friend Const IDS_TFM_SLBDES3_TOP_LAY_Y           As Integer = 17699
Friend Const IDS_TFM_SLBDES3_BOT_LAY_X           As Integer = 17700
Friend Const IDS_TFM_SLBDES3_BOT_LAY_Y           As Integer = 17701
''' <summary>
''' LAYER1, LAYER2, TOP_COV and BOT_COV appear under both SLBDES2 (17661, 17662, 17668, 17670) and
''' SLBDES3 (17702 to 17705). Module members need no qualification, so a reference with the wrong
''' stem still compiles and yields the other group's number.
''' </summary>
Friend Const IDS_TFM_SLBDES3_LAYER1              As Integer = 17702
Friend Const IDS_TFM_SLBDES3_LAYER2              As Integer = 17703
Friend Const IDS_TFM_SLBDES3_TOP_COV             As Integer = 17704
Friend Const IDS_TFM_SLBDES3_BOT_COV             As Integer = 17705
Friend Const IDS_TFM_SLBDES3_RESPACE_CAP         As Integer = 17706
''' <summary>
''' SLBDES4 runs from RANGE at 17707 to SHORT_PROP at 17718 without a skip. It then skips 17719,
''' 17722, 17724 and 17725 before ending at CRACK_WIDTH_OK (17726). SLAB_CHARATER5 and
''' SLAB_CHARATER6 (17712, 17713) continue a numbered series whose numbers 2 to 4 are declared under
''' GENERIC at 18124 to 18126.
''' </summary>
Friend Const IDS_TFM_SLBDES4_RANGE               As Integer = 17707
Friend Const IDS_TFM_SLBDES4_POS_RANGE           As Integer = 17708
Friend Const IDS_TFM_SLBDES4_CRK_WIDTH           As Integer = 17709
Friend Const IDS_TFM_SLBDES4_CRK_WIDTH_ALLOW     As Integer = 17710
Friend Const IDS_TFM_SLBDES4_CRK_BAR_SZ          As Integer = 17711
Friend Const IDS_TFM_SLBDES4_SLAB_CHARATER5      As Integer = 17712
Friend Const IDS_TFM_SLBDES4_SLAB_CHARATER6      As Integer = 17713
Friend Const IDS_TFM_SLBDES4_CON_SHORT_MOD       As Integer = 17714
Friend Const IDS_TFM_SLBDES4_CON_LONG_MOD        As Integer = 17715
Friend Const IDS_TFM_SLBDES4_STEEL_MOD           As Integer = 17716
Friend Const IDS_TFM_SLBDES4_DIF_LONG_SHORT      As Integer = 17717
Friend Const IDS_TFM_SLBDES4_SHORT_PROP          As Integer = 17718
Friend Const IDS_TFM_SLBDES4_LONG_PROP           As Integer = 17720
Friend Const IDS_TFM_SLBDES4_BAR_SPACE           As Integer = 17721
Friend Const IDS_TFM_SLBDES4_A_VAL               As Integer = 17723
Friend Const IDS_TFM_SLBDES4_CRACK_WIDTH_OK      As Integer = 17726
''' <summary>
''' The TFM_BEMSHL names are sparse: 17727, 17729, 17730, 17732, then 17734 to 17736 and 17739. The
''' numbers 17728, 17731, 17733, 17737 and 17738 go to no constant in this list.
''' TFM_BEMSHL_ERR_NORES is 19889, and the VBH_BEMSHL names form a separate block from 18444.
''' </summary>
Friend Const IDS_TFM_BEMSHL_SAVED                As Integer = 17727
Friend Const IDS_TFM_BEMSHL_LOADCS_RESULTS       As Integer = 17729
Friend Const IDS_TFM_BEMSHL_3D_SHELL_BEAM        As Integer = 17730
Friend Const IDS_TFM_BEMSHL_NO_VALID_ELM         As Integer = 17732
Friend Const IDS_TFM_BEMSHL_MENU_UTIL            As Integer = 17734
Friend Const IDS_TFM_BEMSHL_MENU_GRAPH           As Integer = 17735
Friend Const IDS_TFM_BEMSHL_MENU_REM_BEAM        As Integer = 17736
Friend Const IDS_TFM_BEMSHL_MENU_REM_SLICE_BEAM  As Integer = 17739

''' <summary>
''' MVLOAD spreads over 17741 to 17763 in uneven steps. ERROR1 and ERROR2 are 17741 and 17743, and
''' LINE_ERROR1 and LINE_ERROR2 are 17751 and 17753, so in both pairs the 2 form is the 1 form plus
''' 2. COMPOUND_WRN (19488) and the ATTR..._BEFORE names from 19545 lie outside this range.
''' </summary>
Friend Const IDS_TFM_MVLOAD_ERROR1              As Integer = 17741
Friend Const IDS_TFM_MVLOAD_ERROR2              As Integer = 17743
Friend Const IDS_TFM_MVLOAD_SEL_SRT_ARC         As Integer = 17744
Friend Const IDS_TFM_MVLOAD_LINE_FIRST          As Integer = 17745
''' <summary>
''' SRT_ARC_CMB to CANT_BE_MAIN_MODEL run from 17746 to 17748. The numbers 17749, 17750, 17752,
''' 17755, 17756, 17759 and 17761 are then skipped as the group climbs to GRT_THAN at 17763.
''' </summary>
Friend Const IDS_TFM_MVLOAD_SRT_ARC_CMB         As Integer = 17746
Friend Const IDS_TFM_MVLOAD_NO_MESH_ASS         As Integer = 17747
Friend Const IDS_TFM_MVLOAD_CANT_BE_MAIN_MODEL  As Integer = 17748
Friend Const IDS_TFM_MVLOAD_LINE_ERROR1         As Integer = 17751
Friend Const IDS_TFM_MVLOAD_LINE_ERROR2         As Integer = 17753
Friend Const IDS_TFM_MVLOAD_NO_LOAD_ATRIBS      As Integer = 17754
Friend Const IDS_TFM_MVLOAD_NOT_A_MODEL         As Integer = 17757
Friend Const IDS_TFM_MVLOAD_LOADCS_ID           As Integer = 17758
Friend Const IDS_TFM_MVLOAD_NUM_DIV             As Integer = 17760
Friend Const IDS_TFM_MVLOAD_SPACE               As Integer = 17762
Friend Const IDS_TFM_MVLOAD_GRT_THAN            As Integer = 17763
''' <summary>
''' SRFLD has CENTRE at 17764 and three LEFT names at 17767 to 17769, ordered BOT, CEN, TOP. The VEC
''' names at 18403 to 18408 run TOP, CENTRE, BOTTOM, BOTTOM_LEFT, CENTRE_LEFT, TOP_LEFT. An index
''' into one group therefore does not carry over to the other.
''' </summary>
Friend Const IDS_TFM_SRFLD_CENTRE               As Integer = 17764
Friend Const IDS_TFM_SRFLD_BOT_LEFT             As Integer = 17767
Friend Const IDS_TFM_SRFLD_CEN_LEFT             As Integer = 17768
Friend Const IDS_TFM_SRFLD_TOP_LEFT             As Integer = 17769
''' <summary>
''' UICBLD takes 17770 to 17775, leaves 17776 to 17779 without a constant, and continues from
''' CANCEL_ABORT (17780) to POS_SZ (17791). Each LOG_ form sits six above its plain form:
''' LEN_GRT_ELEM 17781 against LOG_LEN_GRT_ELEM 17787, and IMP_ERROR 17782 against LOG_IMP_ERROR
''' 17788.
''' </summary>
Friend Const IDS_TFM_UICBLD_FILE_DIAG           As Integer = 17770
''' <summary>
''' NOT_EXCEL (17771) and NO_EXCEL (17772) differ by one letter in the name and by one in value. The
''' same two suffixes recur under UICLDS at 17872 and 17873, and the language treats all four as
''' unrelated constants.
''' </summary>
Friend Const IDS_TFM_UICBLD_NOT_EXCEL           As Integer = 17771
Friend Const IDS_TFM_UICBLD_NO_EXCEL            As Integer = 17772
Friend Const IDS_TFM_UICBLD_NAME_MUST_DIF       As Integer = 17773
Friend Const IDS_TFM_UICBLD_IMP_EXCEL_DATA      As Integer = 17774
Friend Const IDS_TFM_UICBLD_BUILDING            As Integer = 17775
Friend Const IDS_TFM_UICBLD_CANCEL_ABORT        As Integer = 17780
Friend Const IDS_TFM_UICBLD_LEN_GRT_ELEM        As Integer = 17781
Friend Const IDS_TFM_UICBLD_IMP_ERROR           As Integer = 17782
Friend Const IDS_TFM_UICBLD_ABORTED             As Integer = 17783
Friend Const IDS_TFM_UICBLD_COR_ERRORS          As Integer = 17784
Friend Const IDS_TFM_UICBLD_IMPORT_EXCEL        As Integer = 17785
Friend Const IDS_TFM_UICBLD_BUILDING_FRMT       As Integer = 17786
Friend Const IDS_TFM_UICBLD_LOG_LEN_GRT_ELEM    As Integer = 17787
Friend Const IDS_TFM_UICBLD_LOG_IMP_ERROR       As Integer = 17788
Friend Const IDS_TFM_UICBLD_LOG_PLS_CHECK       As Integer = 17789
Friend Const IDS_TFM_UICBLD_ENT_POS_SZ          As Integer = 17790
Friend Const IDS_TFM_UICBLD_POS_SZ              As Integer = 17791
''' <summary>
''' UICPST begins at NEED_RESLT (17792). It skips 17793, runs from 17794 to 17801, skips 17802, and
''' runs again from ENV_CMB_PROCESS (17803) to INVAL (17808). After that the gaps widen, with
''' BROWSE_FOLD at 17812 and RAIL, SPANS and SEL at 17813, 17815 and 17817.
''' </summary>
Friend Const IDS_TFM_UICPST_NEED_RESLT          As Integer = 17792
Friend Const IDS_TFM_UICPST_INVAL_FILE_FOLD     As Integer = 17794
Friend Const IDS_TFM_UICPST_INVAL_FILE          As Integer = 17795
Friend Const IDS_TFM_UICPST_NO_RAIL_SPAN        As Integer = 17796
Friend Const IDS_TFM_UICPST_ONLY_THK_BEAMS      As Integer = 17797
Friend Const IDS_TFM_UICPST_NO_THK_BEAMS        As Integer = 17798
Friend Const IDS_TFM_UICPST_NO_LINES            As Integer = 17799
Friend Const IDS_TFM_UICPST_NO_3D_NONLN         As Integer = 17800
Friend Const IDS_TFM_UICPST_ONLY_NONLN_BEAM     As Integer = 17801
Friend Const IDS_TFM_UICPST_ENV_CMB_PROCESS     As Integer = 17803
Friend Const IDS_TFM_UICPST_RES_CMB_TRY_AGN     As Integer = 17804
Friend Const IDS_TFM_UICPST_LOADCS_PROCESS      As Integer = 17805
Friend Const IDS_TFM_UICPST_LOADCS_TRY_AGN      As Integer = 17806
Friend Const IDS_TFM_UICPST_ENV_CMB_TRY_AGN     As Integer = 17807
Friend Const IDS_TFM_UICPST_INVAL               As Integer = 17808
Friend Const IDS_TFM_UICPST_BROWSE_FOLD         As Integer = 17812
Friend Const IDS_TFM_UICPST_RAIL                As Integer = 17813
Friend Const IDS_TFM_UICPST_SPANS               As Integer = 17815
Friend Const IDS_TFM_UICPST_SEL                 As Integer = 17817
''' <summary>
''' The ANL header names are consecutive, FILE 17820, DIR 17821 and DATE 17822, but the MOD names
''' are not. MOD_FILE is 17828, while MOD_DIR and MOD_DATE are 17849 and 17850, so no single offset
''' turns an ANL name into its MOD form.
''' </summary>
Friend Const IDS_TFM_UICPST_JOB_TITLE           As Integer = 17819
Friend Const IDS_TFM_UICPST_ANL_FILE            As Integer = 17820
Friend Const IDS_TFM_UICPST_ANL_DIR             As Integer = 17821
Friend Const IDS_TFM_UICPST_ANL_DATE            As Integer = 17822
''' <summary>
''' SUFIX_MAX (17823) and SUFIX_MIN (17825) are two apart, while MAX (17851) and MIN (17854) are
''' three apart. No fixed offset links a MAX name to its MIN name in this group.
''' </summary>
Friend Const IDS_TFM_UICPST_SUFIX_MAX           As Integer = 17823
Friend Const IDS_TFM_UICPST_SUFIX_MIN           As Integer = 17825
Friend Const IDS_TFM_UICPST_MOD_FILE            As Integer = 17828
Friend Const IDS_TFM_UICPST_MOD_DIR             As Integer = 17849
Friend Const IDS_TFM_UICPST_MOD_DATE            As Integer = 17850
Friend Const IDS_TFM_UICPST_MAX                 As Integer = 17851
Friend Const IDS_TFM_UICPST_MIN                 As Integer = 17854
''' <summary>
''' From ELEM at 17856 the values run without a skip through thirteen names to Z at 17868.
''' </summary>
Friend Const IDS_TFM_UICPST_ELEM                As Integer = 17856
Friend Const IDS_TFM_UICPST_NODE                As Integer = 17857
Friend Const IDS_TFM_UICPST_DIST                As Integer = 17858
Friend Const IDS_TFM_UICPST_DISP_X              As Integer = 17859
Friend Const IDS_TFM_UICPST_DISP_Y              As Integer = 17860
Friend Const IDS_TFM_UICPST_ROT_RZ              As Integer = 17861
Friend Const IDS_TFM_UICPST_FX                  As Integer = 17862
Friend Const IDS_TFM_UICPST_FZ                  As Integer = 17863
Friend Const IDS_TFM_UICPST_MY                  As Integer = 17864
Friend Const IDS_TFM_UICPST_DIST_L              As Integer = 17865
Friend Const IDS_TFM_UICPST_X                   As Integer = 17866
Friend Const IDS_TFM_UICPST_Y                   As Integer = 17867
Friend Const IDS_TFM_UICPST_Z                   As Integer = 17868
''' <summary>
''' UICLDS runs from 17869 to 17876, skips 17877 and 17878, and continues from ABORT (17879) to
''' LOG_PLS_CHECK (17884). IMP_EROOR (17876) is spelled as shown, while the UICBLD name is
''' IMP_ERROR, so changing only the stem does not switch between them.
''' </summary>
Friend Const IDS_TFM_UICLDS_SEL_MODEL           As Integer = 17869
Friend Const IDS_TFM_UICLDS_INVAL_MODEL         As Integer = 17870
Friend Const IDS_TFM_UICLDS_SEL_BRDG_LOAD_FILE  As Integer = 17871
Friend Const IDS_TFM_UICLDS_NOT_EXCEL           As Integer = 17872
Friend Const IDS_TFM_UICLDS_NO_EXCEL            As Integer = 17873
Friend Const IDS_TFM_UICLDS_IMP_EXCEL_DATA      As Integer = 17874
Friend Const IDS_TFM_UICLDS_MODIFY_MODEL        As Integer = 17875
Friend Const IDS_TFM_UICLDS_IMP_EROOR           As Integer = 17876
Friend Const IDS_TFM_UICLDS_ABORT               As Integer = 17879
Friend Const IDS_TFM_UICLDS_EXCEL_ERRORS        As Integer = 17880
Friend Const IDS_TFM_UICLDS_IMP_EXCEL_DATA_FRMT As Integer = 17881
Friend Const IDS_TFM_UICLDS_NEW_LOAD_MODEL      As Integer = 17882
Friend Const IDS_TFM_UICLDS_LOG_IMP_EXCEL_ERROR As Integer = 17883
Friend Const IDS_TFM_UICLDS_LOG_PLS_CHECK       As Integer = 17884
''' <summary>
''' IMDCOC opens with three names at 17885 to 17887, skips 17888 to 17894, and resumes at
''' SPEED_TO_GRAPH (17895). From there it climbs mostly by one to STRN_FLEX at 17965, skipping
''' 17925, 17928 and 17932. Two names in the middle take 18040 and 18041.
''' </summary>
Friend Const IDS_TFM_IMDCOC_EARTHQUAKE          As Integer = 17885
Friend Const IDS_TFM_IMDCOC_CANT_DET_SEIS_INFO  As Integer = 17886
Friend Const IDS_TFM_IMDCOC_SEIS_INFO_UAVAIL    As Integer = 17887
Friend Const IDS_TFM_IMDCOC_SPEED_TO_GRAPH      As Integer = 17895
Friend Const IDS_TFM_IMDCOC_CANT_DET_LOAD_INFO  As Integer = 17896
Friend Const IDS_TFM_IMDCOC_LOAD_INFO_UAVAIL    As Integer = 17897
Friend Const IDS_TFM_IMDCOC_MAIN_INFO_UAVAIL    As Integer = 17898
Friend Const IDS_TFM_IMDCOC_CANT_DETECT_CALL_SEQ As Integer = 17899
Friend Const IDS_TFM_IMDCOC_NOTEPAD_WARN_ERR    As Integer = 17900
Friend Const IDS_TFM_IMDCOC_ERR_GEN_MODE_INFO   As Integer = 17901
Friend Const IDS_TFM_IMDCOC_ERR_GEN_INPUT       As Integer = 17902
Friend Const IDS_TFM_IMDCOC_DEL_TEMP            As Integer = 17903
Friend Const IDS_TFM_IMDCOC_SELECTED            As Integer = 17904
Friend Const IDS_TFM_IMDCOC_GP_NODE             As Integer = 17905
Friend Const IDS_TFM_IMDCOC_ALL                 As Integer = 17906
Friend Const IDS_TFM_IMDCOC_NO_NODE_SEL         As Integer = 17907
Friend Const IDS_TFM_IMDCOC_NO_ELEM_SEL         As Integer = 17908
Friend Const IDS_TFM_IMDCOC_ELEM_NONEXIST       As Integer = 17909
''' <summary>
''' MAX_NODE_NUM, MAX_NODE_NUM_ALL, MAX_NODE_NUM_SEL and MAX_ELEM_NUM are consecutive at 17910 to
''' 17913. The ALL and SEL forms are separate constants, not flags to be added to the base value.
''' </summary>
Friend Const IDS_TFM_IMDCOC_MAX_NODE_NUM        As Integer = 17910
Friend Const IDS_TFM_IMDCOC_MAX_NODE_NUM_ALL    As Integer = 17911
Friend Const IDS_TFM_IMDCOC_MAX_NODE_NUM_SEL    As Integer = 17912
Friend Const IDS_TFM_IMDCOC_MAX_ELEM_NUM        As Integer = 17913
Friend Const IDS_TFM_IMDCOC_SEC_RES_SPCTRA      As Integer = 17914
Friend Const IDS_TFM_IMDCOC_GRAPH_TEXT_FILE     As Integer = 17915
Friend Const IDS_TFM_IMDCOC_MUST_HAVE_TEXT      As Integer = 17916
Friend Const IDS_TFM_IMDCOC_MIN_SEEPD_RNG       As Integer = 17917
Friend Const IDS_TFM_IMDCOC_MAX_SEEPD_RNG       As Integer = 17918
Friend Const IDS_TFM_IMDCOC_SPEED_INC_ZERO      As Integer = 17919
Friend Const IDS_TFM_IMDCOC_INVAL_NODE_MODEL    As Integer = 17920
''' <summary>
''' PROC_ALL_GRAPH_OFF (17921), PROC_ALL_MODEL (17922), PROC_SEL_GRAPH_OFF (17924) and PROC_SEL
''' (17926) keep the ALL and SEL forms at no fixed distance. IMDCOC has two more PROC names,
''' PROC_ALL and PROC_BOTH_ENDS, at 19543 and 19544.
''' </summary>
Friend Const IDS_TFM_IMDCOC_PROC_ALL_GRAPH_OFF  As Integer = 17921
Friend Const IDS_TFM_IMDCOC_PROC_ALL_MODEL      As Integer = 17922
Friend Const IDS_TFM_IMDCOC_NO_NODES            As Integer = 17923
Friend Const IDS_TFM_IMDCOC_PROC_SEL_GRAPH_OFF  As Integer = 17924
Friend Const IDS_TFM_IMDCOC_PROC_SEL            As Integer = 17926
Friend Const IDS_TFM_IMDCOC_NO_NODES_SEL        As Integer = 17927
Friend Const IDS_TFM_IMDCOC_INVAL_NODE          As Integer = 17929
''' <summary>
''' INVAL_GAUSS1 (17930) and INVAL_GAUSS12 (17931) are followed by a skip of 17932 and
''' INVAL_GAUSS_RNG (17933). INVAL_SHEL_NUM at 17934 then breaks the GAUSS names before the PLSTRS,
''' PLSTRN and 3DCONT forms at 17935 to 17937. INVAL_GAUSS_JNT is 17940.
''' </summary>
Friend Const IDS_TFM_IMDCOC_INVAL_GAUSS1        As Integer = 17930
Friend Const IDS_TFM_IMDCOC_INVAL_GAUSS12       As Integer = 17931
Friend Const IDS_TFM_IMDCOC_INVAL_GAUSS_RNG     As Integer = 17933
Friend Const IDS_TFM_IMDCOC_INVAL_SHEL_NUM      As Integer = 17934
Friend Const IDS_TFM_IMDCOC_INVAL_GAUSS_PLSTRS  As Integer = 17935
Friend Const IDS_TFM_IMDCOC_INVAL_GAUSS_PLSTRN  As Integer = 17936
Friend Const IDS_TFM_IMDCOC_INVAL_GAUSS_3DCONT  As Integer = 17937
Friend Const IDS_TFM_IMDCOC_PROC_ALL_GAUSS      As Integer = 17938
Friend Const IDS_TFM_IMDCOC_GEN_GRAPH_OFF       As Integer = 17939
Friend Const IDS_TFM_IMDCOC_INVAL_GAUSS_JNT     As Integer = 17940
Friend Const IDS_TFM_IMDCOC_CANT_CPY_TO_TEMP    As Integer = 17941
Friend Const IDS_TFM_IMDCOC_RES_AVAIL_ON_DSK    As Integer = 17942
Friend Const IDS_TFM_IMDCOC_GAUSS_POINT         As Integer = 17943
Friend Const IDS_TFM_IMDCOC_END                 As Integer = 17944
Friend Const IDS_TFM_IMDCOC_ELEM_NODE           As Integer = 17945
Friend Const IDS_TFM_IMDCOC_VIEW_WARN           As Integer = 17946
Friend Const IDS_TFM_IMDCOC_LOG_TASKBAR         As Integer = 17947
Friend Const IDS_TFM_IMDCOC_ANL_FAILED          As Integer = 17948
Friend Const IDS_TFM_IMDCOC_VIEW_ERRORS         As Integer = 17949
Friend Const IDS_TFM_IMDCOC_NODE_EXIST          As Integer = 17950
''' <summary>
''' DISPLACEMENT, VELOCITY and ACCELERATION take 17951 to 17953. DYNAMPFAC and REACTION then take
''' 18040 and 18041, and STRS resumes the lower count at 17954. Those two numbers fall inside the
''' IMDMOL range, between EMPTY_SEL (18039) and MESH_DETEC (18042).
''' </summary>
Friend Const IDS_TFM_IMDCOC_DISPLACEMENT        As Integer = 17951
Friend Const IDS_TFM_IMDCOC_VELOCITY            As Integer = 17952
Friend Const IDS_TFM_IMDCOC_ACCELERATION        As Integer = 17953
Friend Const IDS_TFM_IMDCOC_DYNAMPFAC           As Integer = 18040
Friend Const IDS_TFM_IMDCOC_REACTION            As Integer = 18041
''' <summary>
''' The twelve stress and strain names, 17954 to 17965, run STRS and STRN, then TOP, MID, BOT for
''' STRS and again for STRN, then MEMBRANE and FLEX for each. A STRN_ name is therefore three above
''' its STRS_ form in the TOP/MID/BOT part (17956 to 17959) and two above it in the MEMBRANE/FLEX
''' part (17962 to 17964).
''' </summary>
Friend Const IDS_TFM_IMDCOC_STRS                As Integer = 17954
Friend Const IDS_TFM_IMDCOC_STRN                As Integer = 17955
Friend Const IDS_TFM_IMDCOC_STRS_TOP            As Integer = 17956
Friend Const IDS_TFM_IMDCOC_STRS_MID            As Integer = 17957
Friend Const IDS_TFM_IMDCOC_STRS_BOT            As Integer = 17958
Friend Const IDS_TFM_IMDCOC_STRN_TOP            As Integer = 17959
Friend Const IDS_TFM_IMDCOC_STRN_MID            As Integer = 17960
Friend Const IDS_TFM_IMDCOC_STRN_BOT            As Integer = 17961
Friend Const IDS_TFM_IMDCOC_STRS_MEMBRANE       As Integer = 17962
Friend Const IDS_TFM_IMDCOC_STRS_FLEX           As Integer = 17963
Friend Const IDS_TFM_IMDCOC_STRN_MEMBRANE       As Integer = 17964
Friend Const IDS_TFM_IMDCOC_STRN_FLEX           As Integer = 17965
''' <summary>
''' IMDEQA runs from 17966 to 17969, skips 17970 and 17971, and continues to 17983. Its REC names
''' are scattered: X_REC_EXIST is 17968, while Y_REC_EXIST and Z_REC_EXIST are 17977 and 17978.
''' SCALE_X, SCALE_Y and SCALE_Z, by contrast, are consecutive at 17973 to 17975.
''' </summary>
Friend Const IDS_TFM_IMDEQA_INC_MODE_ALL        As Integer = 17966
Friend Const IDS_TFM_IMDEQA_INC_MODE_SEL        As Integer = 17967
Friend Const IDS_TFM_IMDEQA_X_REC_EXIST         As Integer = 17968
Friend Const IDS_TFM_IMDEQA_INC_DEFLT_DAMP      As Integer = 17969
Friend Const IDS_TFM_IMDEQA_MODE_VIBR           As Integer = 17972
Friend Const IDS_TFM_IMDEQA_SCALE_X             As Integer = 17973
Friend Const IDS_TFM_IMDEQA_SCALE_Y             As Integer = 17974
Friend Const IDS_TFM_IMDEQA_SCALE_Z             As Integer = 17975
Friend Const IDS_TFM_IMDEQA_TIME_STEP           As Integer = 17976
Friend Const IDS_TFM_IMDEQA_Y_REC_EXIST         As Integer = 17977
Friend Const IDS_TFM_IMDEQA_Z_REC_EXIST         As Integer = 17978
Friend Const IDS_TFM_IMDEQA_LRG_TIMESTEP        As Integer = 17979
Friend Const IDS_TFM_IMDEQA_GRT_NYQUIST         As Integer = 17980
Friend Const IDS_TFM_IMDEQA_TOT_MASS_MAY        As Integer = 17981
Friend Const IDS_TFM_IMDEQA_TOT_MASS_LIKELY     As Integer = 17982
Friend Const IDS_TFM_IMDEQA_CRIT_OVR_DAMP       As Integer = 17983
''' <summary>
''' IMDMFR covers 17984 to 18003 with no skipped number. IMDMDM (18004, 18005) and IMDMMD (18006 to
''' 18008) continue the count, and IMDMAC starts at 18009.
''' </summary>
Friend Const IDS_TFM_IMDMFR_NO_EIGEN_STAT       As Integer = 17984
Friend Const IDS_TFM_IMDMFR_TOT_NUM_EIGEN       As Integer = 17985
''' <summary>
''' BAD_LOAD_ORD and ENSURE_LOAD_ORD (17986, 17987) are adjacent pairs, as are NUM_EIGEN_FILES and
''' NUM_STAT_FILES (17990, 17991). Nothing here ties one to the other, so editing one value leaves
''' its partner unchanged.
''' </summary>
Friend Const IDS_TFM_IMDMFR_BAD_LOAD_ORD        As Integer = 17986
Friend Const IDS_TFM_IMDMFR_ENSURE_LOAD_ORD     As Integer = 17987
Friend Const IDS_TFM_IMDMFR_LOADCS_PER_FILE     As Integer = 17988
Friend Const IDS_TFM_IMDMFR_MORE_STAT_LOADCS    As Integer = 17989
Friend Const IDS_TFM_IMDMFR_NUM_EIGEN_FILES     As Integer = 17990
Friend Const IDS_TFM_IMDMFR_NUM_STAT_FILES      As Integer = 17991
Friend Const IDS_TFM_IMDMFR_SAME_START_END      As Integer = 17992
Friend Const IDS_TFM_IMDMFR_LOADCS_INC          As Integer = 17993
Friend Const IDS_TFM_IMDMFR_MOD_FRC_FILE_EXIST  As Integer = 17994
Friend Const IDS_TFM_IMDMFR_PLS_ENT_BASENAME    As Integer = 17995
Friend Const IDS_TFM_IMDMFR_BAD_LOAD_INFO       As Integer = 17996
Friend Const IDS_TFM_IMDMFR_INVAL_LOAD_INFO     As Integer = 17997
Friend Const IDS_TFM_IMDMFR_INVAL_INC           As Integer = 17998
Friend Const IDS_TFM_IMDMFR_PLS_ENT_DIST_INC    As Integer = 17999
Friend Const IDS_TFM_IMDMFR_MOV_LOAD_DIST_INC   As Integer = 18000
Friend Const IDS_TFM_IMDMFR_DIST_INC_GRT_ZERO   As Integer = 18001
Friend Const IDS_TFM_IMDMFR_INVAL_FILE          As Integer = 18002
Friend Const IDS_TFM_IMDMFR_MORE_LOADS          As Integer = 18003
Friend Const IDS_TFM_IMDMDM_GRT_ZERO            As Integer = 18004
Friend Const IDS_TFM_IMDMDM_LESS_FULL           As Integer = 18005
Friend Const IDS_TFM_IMDMMD_X_DIR               As Integer = 18006
Friend Const IDS_TFM_IMDMMD_Y_DIR               As Integer = 18007
Friend Const IDS_TFM_IMDMMD_Z_DIR               As Integer = 18008
''' <summary>
''' IMDMAC runs from 18009 to 18013, skips 18014, and continues from NO_MODAL_FORCE_HIS (18015) to
''' SOLUTION_TSTEP (18026). The three MAX_MIN checks sit together at 18018 to 18020, and MIN_SPEED,
''' MAX_SPEED and SPEED_INCREMENT sit at 18022 to 18024.
''' </summary>
Friend Const IDS_TFM_IMDMAC_MODAL_FRC_HIST      As Integer = 18009
Friend Const IDS_TFM_IMDMAC_FRC_HIST_FILT       As Integer = 18010
Friend Const IDS_TFM_IMDMAC_CMP_AXL_FILE        As Integer = 18011
Friend Const IDS_TFM_IMDMAC_FORM_TEXT_FILT      As Integer = 18012
Friend Const IDS_TFM_IMDMAC_TAB_TEXT_FILT       As Integer = 18013
Friend Const IDS_TFM_IMDMAC_NO_MODAL_FORCE_HIS  As Integer = 18015
Friend Const IDS_TFM_IMDMAC_NO_COMP_AXLE        As Integer = 18016
Friend Const IDS_TFM_IMDMAC_TSTEP_LARGER_NYQUIST As Integer = 18017
Friend Const IDS_TFM_IMDMAC_SAME_MAX_MIN        As Integer = 18018
Friend Const IDS_TFM_IMDMAC_REVERSE_MAX_MIN     As Integer = 18019
Friend Const IDS_TFM_IMDMAC_MIN_MAX_INCOMPAT    As Integer = 18020
Friend Const IDS_TFM_IMDMAC_MOV_LOAD_PATH_TO_SHORT As Integer = 18021
Friend Const IDS_TFM_IMDMAC_MIN_SPEED           As Integer = 18022
Friend Const IDS_TFM_IMDMAC_MAX_SPEED           As Integer = 18023
Friend Const IDS_TFM_IMDMAC_SPEED_INCREMENT     As Integer = 18024
Friend Const IDS_TFM_IMDMAC_QUIET_TIME          As Integer = 18025
Friend Const IDS_TFM_IMDMAC_SOLUTION_TSTEP      As Integer = 18026
''' <summary>
''' IMDMOL starts at 18028 and ends at 18056, but it shares its numbers with other groups. 18033 is
''' skipped, 18040 and 18041 belong to IMDCOC, and 18044 and 18045 belong to VBH_FNCSUB DAF and
''' ROT_DAF. A free number for a new IMDMOL name cannot be found by reading this block alone.
''' </summary>
Friend Const IDS_TFM_IMDMOL_LOAD_FOR_GEN        As Integer = 18028
Friend Const IDS_TFM_IMDMOL_ONE_LOADCS          As Integer = 18029
Friend Const IDS_TFM_IMDMOL_EIGEN_ONLY          As Integer = 18030
Friend Const IDS_TFM_IMDMOL_SEL_LINE_ARC        As Integer = 18031
Friend Const IDS_TFM_IMDMOL_MUST_LOAD_MOD       As Integer = 18032
Friend Const IDS_TFM_IMDMOL_NO_LOAD_PRSNT       As Integer = 18034
Friend Const IDS_TFM_IMDMOL_CANT_FIND_LOVEC     As Integer = 18035
Friend Const IDS_TFM_IMDMOL_ANL_NOT_RUN         As Integer = 18036
Friend Const IDS_TFM_IMDMOL_NO_EIGEN_LOAD       As Integer = 18037
Friend Const IDS_TFM_IMDMOL_NO_RELOAD_INFO      As Integer = 18038
Friend Const IDS_TFM_IMDMOL_EMPTY_SEL           As Integer = 18039
Friend Const IDS_TFM_IMDMOL_MESH_DETEC          As Integer = 18042
Friend Const IDS_TFM_IMDMOL_SEL_DEFIN_OTH       As Integer = 18043
Friend Const IDS_TFM_IMDMOL_NUM_DIVIS           As Integer = 18046
Friend Const IDS_TFM_IMDMOL_OTH_PARTS_DEFIN     As Integer = 18047
''' <summary>
''' NOT_CONT_PATH (18048) and BRANCH_PATH (18049) have near-matching names under VBUTILS,
''' PATH_NOT_CONTINUOUS (18551) and BRANCH_PATH (18552). The two pairs are distinct values, reached
''' only through their own stems.
''' </summary>
Friend Const IDS_TFM_IMDMOL_NOT_CONT_PATH       As Integer = 18048
Friend Const IDS_TFM_IMDMOL_BRANCH_PATH         As Integer = 18049
Friend Const IDS_TFM_IMDMOL_MESH_DETEC_USE      As Integer = 18050
Friend Const IDS_TFM_IMDMOL_INC_DIST_POS        As Integer = 18051
Friend Const IDS_TFM_IMDMOL_INC_DIST_GRT_ONE    As Integer = 18052
Friend Const IDS_TFM_IMDMOL_INC_DIST_LRG_NUM    As Integer = 18053
Friend Const IDS_TFM_IMDMOL_NUM_LOADCS_RNG      As Integer = 18054
Friend Const IDS_TFM_IMDMOL_NUM_DIV_PATH        As Integer = 18055
Friend Const IDS_TFM_IMDMOL_NUM_DIV_UKNOWN      As Integer = 18056
''' <summary>
''' IMDMLA runs 18057 and 18058, then skips 18059 and 18060 before LOAD_FACT_NAN (18061). The INC_
''' names from 18063 to 18069 are ordered PROJ_X, PROJ_Y, PROJ_XY, NON_PROJ, FULL_X, FULL_Y. PROJ_XY
''' is 18066, not a combination of PROJ_X (18064) and PROJ_Y (18065).
''' </summary>
Friend Const IDS_TFM_IMDMLA_DSCRT_LOAD_ERR      As Integer = 18057
Friend Const IDS_TFM_IMDMLA_CANT_DET_LOAD       As Integer = 18058
Friend Const IDS_TFM_IMDMLA_LOAD_FACT_NAN       As Integer = 18061
Friend Const IDS_TFM_IMDMLA_EX_ALL_LOAD         As Integer = 18062
Friend Const IDS_TFM_IMDMLA_INC_ALL_LOAD        As Integer = 18063
Friend Const IDS_TFM_IMDMLA_INC_PROJ_X          As Integer = 18064
Friend Const IDS_TFM_IMDMLA_INC_PROJ_Y          As Integer = 18065
Friend Const IDS_TFM_IMDMLA_INC_PROJ_XY         As Integer = 18066
Friend Const IDS_TFM_IMDMLA_INC_NON_PROJ        As Integer = 18067
Friend Const IDS_TFM_IMDMLA_INC_FULL_X          As Integer = 18068
Friend Const IDS_TFM_IMDMLA_INC_FULL_Y          As Integer = 18069
''' <summary>
''' IMDMCB (18070 to 18072) and IMDSRS (18073 to 18082) follow without a gap. In IMDSRS, DAMP_INC
''' (18075) and DAMP_INC_FRMT (18078) are three apart, with DAMP_INC_ZERO and DAMP_INC_IDENT right
''' after the FRMT form at 18079 and 18080.
''' </summary>
Friend Const IDS_TFM_IMDMCB_NAN                 As Integer = 18070
Friend Const IDS_TFM_IMDMCB_OUT_OF_RNG          As Integer = 18071
Friend Const IDS_TFM_IMDMCB_POOR_CMB_ACC        As Integer = 18072
Friend Const IDS_TFM_IMDSRS_INVAL_DATA          As Integer = 18073
Friend Const IDS_TFM_IMDSRS_NON_NUMERIC_DATA    As Integer = 18074
Friend Const IDS_TFM_IMDSRS_DAMP_INC            As Integer = 18075
Friend Const IDS_TFM_IMDSRS_FREQ_PER_DEC        As Integer = 18076
Friend Const IDS_TFM_IMDSRS_DAMP_CRIT           As Integer = 18077
Friend Const IDS_TFM_IMDSRS_DAMP_INC_FRMT       As Integer = 18078
Friend Const IDS_TFM_IMDSRS_DAMP_INC_ZERO       As Integer = 18079
Friend Const IDS_TFM_IMDSRS_DAMP_INC_IDENT      As Integer = 18080
Friend Const IDS_TFM_IMDSRS_DAMP_SWAP           As Integer = 18081
Friend Const IDS_TFM_IMDSRS_DAMP_INCOMPAT       As Integer = 18082
''' <summary>
''' COMLIB (18083 to 18086) and DESFCP (18087 to 18104) continue the count without a skip. The names
''' COMLIB_FILE_INVALID_FORMAT (19152) and COMLIB_CAPTION (19155), which have no TFM in them, are
''' different identifiers.
''' </summary>
Friend Const IDS_TFM_COMLIB_TITLE               As Integer = 18083
Friend Const IDS_TFM_COMLIB_FILE_EXIST          As Integer = 18084
Friend Const IDS_TFM_COMLIB_CALC_COMP_PROP      As Integer = 18085
Friend Const IDS_TFM_COMLIB_CANT_CALC_PROP      As Integer = 18086
Friend Const IDS_TFM_DESFCP_STERN_DATA          As Integer = 18087
Friend Const IDS_TFM_DESFCP_PLSTRN              As Integer = 18088
Friend Const IDS_TFM_DESFCP_MAX_STRS            As Integer = 18089
Friend Const IDS_TFM_DESFCP_MAX_SHER            As Integer = 18090
Friend Const IDS_TFM_DESFCP_MAX_STRN_ENRG       As Integer = 18091
Friend Const IDS_TFM_DESFCP_MAX_DIST_ENRG       As Integer = 18092
Friend Const IDS_TFM_DESFCP_MAX_STRN            As Integer = 18093
Friend Const IDS_TFM_DESFCP_FAIL_INDX           As Integer = 18094
Friend Const IDS_TFM_DESFCP_FACT_FAIL_INDX      As Integer = 18095
Friend Const IDS_TFM_DESFCP_SAFE_FACT           As Integer = 18096
Friend Const IDS_TFM_DESFCP_RES_FACT            As Integer = 18097
Friend Const IDS_TFM_DESFCP_MRGN_SAFE           As Integer = 18098
Friend Const IDS_TFM_DESFCP_NUM_CONT            As Integer = 18099
Friend Const IDS_TFM_DESFCP_MAX_CONT            As Integer = 18100
Friend Const IDS_TFM_DESFCP_MIN_CONT            As Integer = 18101
Friend Const IDS_TFM_DESFCP_FAIL_CRIT           As Integer = 18102
Friend Const IDS_TFM_DESFCP_STRS_COMP           As Integer = 18103
Friend Const IDS_TFM_DESFCP_DES_FACT_PLT        As Integer = 18104
''' <summary>
''' STREDT runs from 18105 to 18112, skips 18113, and ends with POISSON (18114), and STRNEW follows
''' at 18115 to 18120. Their shared names keep no single offset. The three ALW_ names are 11 higher
''' under STRNEW (18105 becomes 18116), while COMPRES and TENSILE are 9 higher (18110 becomes
''' 18119).
''' </summary>
Friend Const IDS_TFM_STREDT_ALW_CMPRS_STRS      As Integer = 18105
Friend Const IDS_TFM_STREDT_ALW_TENS_STRS       As Integer = 18106
Friend Const IDS_TFM_STREDT_ALW_STRS            As Integer = 18107
Friend Const IDS_TFM_STREDT_ASSIGN              As Integer = 18108
Friend Const IDS_TFM_STREDT_DEASSIGN            As Integer = 18109
Friend Const IDS_TFM_STREDT_COMPRES             As Integer = 18110
Friend Const IDS_TFM_STREDT_TENSILE             As Integer = 18111
Friend Const IDS_TFM_STREDT_DES_FACT            As Integer = 18112
Friend Const IDS_TFM_STREDT_POISSON             As Integer = 18114
Friend Const IDS_TFM_STRNEW_DES_STREN           As Integer = 18115
Friend Const IDS_TFM_STRNEW_ALW_CMPRS_STRS      As Integer = 18116
Friend Const IDS_TFM_STRNEW_ALW_TENS_STRS       As Integer = 18117
Friend Const IDS_TFM_STRNEW_ALW_STRS            As Integer = 18118
Friend Const IDS_TFM_STRNEW_COMPRES             As Integer = 18119
Friend Const IDS_TFM_STRNEW_TENSILE             As Integer = 18120
''' <summary>
''' GENERIC runs from 18121 to 18151 with no skipped number. USER_TITLE (18122) and USER_TITLE_OPT
''' (18123) are adjacent, but USER_TITLE_OPT_QUO, with the same stem, is 18506.
''' </summary>
Friend Const IDS_TFM_GENERIC_RC_SLAB_WIZ        As Integer = 18121
Friend Const IDS_TFM_GENERIC_USER_TITLE         As Integer = 18122
Friend Const IDS_TFM_GENERIC_USER_TITLE_OPT     As Integer = 18123
Friend Const IDS_TFM_GENERIC_SLAB_CHARATER2     As Integer = 18124
Friend Const IDS_TFM_GENERIC_SLAB_CHARATER3     As Integer = 18125
Friend Const IDS_TFM_GENERIC_SLAB_CHARATER4     As Integer = 18126
Friend Const IDS_TFM_GENERIC_CANT_DET_DIAG      As Integer = 18127
Friend Const IDS_TFM_GENERIC_USER               As Integer = 18128
Friend Const IDS_TFM_GENERIC_COWIN              As Integer = 18129
Friend Const IDS_TFM_GENERIC_DEFAULT            As Integer = 18130
''' <summary>
''' The strength checks alternate LONG and TRANS within TEN and then CMP: LONG_TEN_POS is 18131,
''' TRANS_TEN_POS 18132, LONG_CMP_POS 18133 and TRANS_CMP_POS 18134. SHER_STREN_POS follows at
''' 18135. POSITIVE, NEGATIVE, BOTH and NONE come after INTER_NAN at 18137 to 18140, and BOTH is its
''' own value, not POSITIVE plus NEGATIVE.
''' </summary>
Friend Const IDS_TFM_GENERIC_LONG_TEN_POS       As Integer = 18131
Friend Const IDS_TFM_GENERIC_TRANS_TEN_POS      As Integer = 18132
Friend Const IDS_TFM_GENERIC_LONG_CMP_POS       As Integer = 18133
Friend Const IDS_TFM_GENERIC_TRANS_CMP_POS      As Integer = 18134
Friend Const IDS_TFM_GENERIC_SHER_STREN_POS     As Integer = 18135
Friend Const IDS_TFM_GENERIC_INTER_NAN          As Integer = 18136
Friend Const IDS_TFM_GENERIC_POSITIVE           As Integer = 18137
Friend Const IDS_TFM_GENERIC_NEGATIVE           As Integer = 18138
Friend Const IDS_TFM_GENERIC_BOTH               As Integer = 18139
Friend Const IDS_TFM_GENERIC_NONE               As Integer = 18140
Friend Const IDS_TFM_GENERIC_INCREMENT          As Integer = 18141
''' <summary>
''' The AVAIL_INF and KEL1_LIST triples interleave: AVAIL_INF 18142, KEL1_LIST 18143, AVAIL_INF_HEAD
''' 18144, KEL1_LIST_HEAD 18145, AVAIL_INF_CNT 18146, KEL1_LIST_CNT 18147. Here the HEAD form is the
''' base plus 2 and the CNT form the base plus 4, whereas the SRCH_LIST and KEL2 triples step by 1
''' and 2.
''' </summary>
Friend Const IDS_TFM_GENERIC_AVAIL_INF          As Integer = 18142
Friend Const IDS_TFM_GENERIC_KEL1_LIST          As Integer = 18143
Friend Const IDS_TFM_GENERIC_AVAIL_INF_HEAD     As Integer = 18144
Friend Const IDS_TFM_GENERIC_KEL1_LIST_HEAD     As Integer = 18145
Friend Const IDS_TFM_GENERIC_AVAIL_INF_CNT      As Integer = 18146
Friend Const IDS_TFM_GENERIC_KEL1_LIST_CNT      As Integer = 18147
Friend Const IDS_TFM_GENERIC_VEHICLE_FILT       As Integer = 18148
Friend Const IDS_TFM_GENERIC_INVAL_SEL          As Integer = 18149
Friend Const IDS_TFM_GENERIC_ALL_FILT           As Integer = 18150
Friend Const IDS_TFM_GENERIC_DONE               As Integer = 18151
''' <summary>
''' VBH_SHARED takes 18152 to 18157. Its POS_NUM and MUST_BE_NUM have near-twins under VBUTILS
''' (MUST_BE_POS 18517, MUST_BE_NUM 18518) and SLBDES2 (POS_NUM 17682), and each is a separate
''' constant.
''' </summary>
Friend Const IDS_VBH_SHARED_GRT_ZERO            As Integer = 18152
Friend Const IDS_VBH_SHARED_GRT_OR_EQUAL        As Integer = 18153
Friend Const IDS_VBH_SHARED_POS_NUM             As Integer = 18154
Friend Const IDS_VBH_SHARED_MUST_BE_NUM         As Integer = 18155
Friend Const IDS_VBH_SHARED_NUM_MIN_MAX         As Integer = 18156
Friend Const IDS_VBH_SHARED_EXIST_LOADCS        As Integer = 18157
''' <summary>
''' VBH_FNCSUB runs from EARTH_FRMT at 18158 to EIGEN_ORDER at 18302 but does not hold all of its
''' stem. 18188, 18215, 18232 and 18280 are skipped. DAF and ROT_DAF take 18044 and 18045, four
''' names take 17401 to 17404, and BLANK_AXLE and TAB_FAIL sit at 18422 and 19508.
''' </summary>
Friend Const IDS_VBH_FNCSUB_EARTH_FRMT          As Integer = 18158
Friend Const IDS_VBH_FNCSUB_PLS_WAIT            As Integer = 18159
Friend Const IDS_VBH_FNCSUB_EARTH_EXTEN         As Integer = 18160
Friend Const IDS_VBH_FNCSUB_EMPTY_DIR_REC       As Integer = 18161
Friend Const IDS_VBH_FNCSUB_UNKNOWN_FRMT        As Integer = 18162
Friend Const IDS_VBH_FNCSUB_NAN_DIR_REC         As Integer = 18163
Friend Const IDS_VBH_FNCSUB_LINES_PROC          As Integer = 18164
Friend Const IDS_VBH_FNCSUB_INSUF_DATA          As Integer = 18165
Friend Const IDS_VBH_FNCSUB_NAN_FRMT            As Integer = 18166
Friend Const IDS_VBH_FNCSUB_BAD_TSTEP           As Integer = 18167
Friend Const IDS_VBH_FNCSUB_TSTEP_CHNG          As Integer = 18168
Friend Const IDS_VBH_FNCSUB_TSTEP_SIZE          As Integer = 18169
Friend Const IDS_VBH_FNCSUB_NUB_CMB             As Integer = 18170
Friend Const IDS_VBH_FNCSUB_INSUF_TSTEPS        As Integer = 18171
Friend Const IDS_VBH_FNCSUB_TSTEP_DIFF          As Integer = 18172
''' <summary>
''' X_STRT_TIME, Y_STRT_TIME and Z_STRT_TIME are 18173 to 18175, so within this trio the Y and Z
''' values are the X value plus 1 and plus 2.
''' </summary>
Friend Const IDS_VBH_FNCSUB_X_STRT_TIME         As Integer = 18173
Friend Const IDS_VBH_FNCSUB_Y_STRT_TIME         As Integer = 18174
Friend Const IDS_VBH_FNCSUB_Z_STRT_TIME         As Integer = 18175
Friend Const IDS_VBH_FNCSUB_UNKNOWN             As Integer = 18176
Friend Const IDS_VBH_FNCSUB_EIGEN_NODE_ERR      As Integer = 18177
Friend Const IDS_VBH_FNCSUB_EIGEN_NODE_SEL      As Integer = 18178
Friend Const IDS_VBH_FNCSUB_INVAL_ELEM          As Integer = 18179
Friend Const IDS_VBH_FNCSUB_INVAL_STRN          As Integer = 18180
Friend Const IDS_VBH_FNCSUB_EIGEN_ELEM_ERR      As Integer = 18181
Friend Const IDS_VBH_FNCSUB_TEMP_GRAPH          As Integer = 18182
Friend Const IDS_VBH_FNCSUB_MOVE_LOAD_ERR       As Integer = 18183
Friend Const IDS_VBH_FNCSUB_DEF_LOADCS          As Integer = 18184
Friend Const IDS_VBH_FNCSUB_PARA_DST_ERR        As Integer = 18185
Friend Const IDS_VBH_FNCSUB_LOADCS_LOC          As Integer = 18186
Friend Const IDS_VBH_FNCSUB_ANL_ERRS            As Integer = 18187
Friend Const IDS_VBH_FNCSUB_NOT_AUTO_ANL        As Integer = 18189
Friend Const IDS_VBH_FNCSUB_DEL_LOADCS_RNG      As Integer = 18190
Friend Const IDS_VBH_FNCSUB_DEL_LOADCS          As Integer = 18191
Friend Const IDS_VBH_FNCSUB_HIST_FRMT           As Integer = 18192
Friend Const IDS_VBH_FNCSUB_EMPTY_FRC_HIST      As Integer = 18193
Friend Const IDS_VBH_FNCSUB_INVAL_FRMT          As Integer = 18194
Friend Const IDS_VBH_FNCSUB_FILE_EIGEN_DIF      As Integer = 18195
Friend Const IDS_VBH_FNCSUB_TO_MUCH_DATA        As Integer = 18196
Friend Const IDS_VBH_FNCSUB_CHK_DIST            As Integer = 18197
Friend Const IDS_VBH_FNCSUB_INVAL_DIST          As Integer = 18198
Friend Const IDS_VBH_FNCSUB_DIST_INC_CHNG       As Integer = 18199
Friend Const IDS_VBH_FNCSUB_INSUF_PATH          As Integer = 18200
Friend Const IDS_VBH_FNCSUB_FIN_CHECK           As Integer = 18201
Friend Const IDS_VBH_FNCSUB_AXLE_EXTEN          As Integer = 18202
Friend Const IDS_VBH_FNCSUB_EMPTY_AXLE          As Integer = 18203
Friend Const IDS_VBH_FNCSUB_UNKNOWN_AXLE        As Integer = 18204
Friend Const IDS_VBH_FNCSUB_INVAL_AXLE          As Integer = 18205
Friend Const IDS_VBH_FNCSUB_NAN_AXLE            As Integer = 18206
Friend Const IDS_VBH_FNCSUB_POS_AXLE_POS        As Integer = 18207
Friend Const IDS_VBH_FNCSUB_NUM_AXLE_DEFS       As Integer = 18208
Friend Const IDS_VBH_FNCSUB_GEN_GRAPHS          As Integer = 18209
Friend Const IDS_VBH_FNCSUB_NOTEPAD_OPEN        As Integer = 18210
Friend Const IDS_VBH_FNCSUB_CANT_FIND_SUM       As Integer = 18211
Friend Const IDS_VBH_FNCSUB_INVAL_SUM           As Integer = 18212
Friend Const IDS_VBH_FNCSUB_NOT_ALL_FILES       As Integer = 18213
Friend Const IDS_VBH_FNCSUB_GET_TIME_DATA       As Integer = 18214
''' <summary>
''' The CUR_TITLE names run END, NODE, GAUS at 18216 to 18218. The LTITLE names repeat that order
''' with a CUR and a NEG form each at 18233 to 18238. Within the LTITLE run a NEG name is its CUR
''' name plus 1, and each stem's pair starts two above the previous one.
''' </summary>
Friend Const IDS_VBH_FNCSUB_END_CUR_TITLE       As Integer = 18216
Friend Const IDS_VBH_FNCSUB_NODE_CUR_TITLE      As Integer = 18217
Friend Const IDS_VBH_FNCSUB_GAUS_CUR_TITLE      As Integer = 18218
Friend Const IDS_VBH_FNCSUB_CANT_FIND_SRS       As Integer = 18219
''' <summary>
''' SHOW_AVG_ETC (18220) and SHRT_ERTH_TITLE (18221) sit between the first CUR_TITLE trio and the
''' AVG, MAX and MIN CUR_TITLE names at 18222 to 18224. The CUR_TITLE suffix therefore spans two
''' separate runs.
''' </summary>
Friend Const IDS_VBH_FNCSUB_SHOW_AVG_ETC        As Integer = 18220
Friend Const IDS_VBH_FNCSUB_SHRT_ERTH_TITLE     As Integer = 18221
Friend Const IDS_VBH_FNCSUB_AVG_CUR_TITLE       As Integer = 18222
Friend Const IDS_VBH_FNCSUB_MAX_CUR_TITLE       As Integer = 18223
Friend Const IDS_VBH_FNCSUB_MIN_CUR_TITLE       As Integer = 18224
Friend Const IDS_VBH_FNCSUB_SPCT_ACCEL          As Integer = 18225
Friend Const IDS_VBH_FNCSUB_FREQ                As Integer = 18226
Friend Const IDS_VBH_FNCSUB_SPCT_ACCEL_AXIS     As Integer = 18227
Friend Const IDS_VBH_FNCSUB_UNITS               As Integer = 18228
Friend Const IDS_VBH_FNCSUB_LOAD_SPEED          As Integer = 18229
Friend Const IDS_VBH_FNCSUB_NOT_ALL_SUM         As Integer = 18230
Friend Const IDS_VBH_FNCSUB_POSITIVE_           As Integer = 18231
Friend Const IDS_VBH_FNCSUB_END_CUR_LTITLE      As Integer = 18233
Friend Const IDS_VBH_FNCSUB_END_NEG_LTITLE      As Integer = 18234
Friend Const IDS_VBH_FNCSUB_NODE_CUR_LTITLE     As Integer = 18235
Friend Const IDS_VBH_FNCSUB_NODE_NEG_LTITLE     As Integer = 18236
Friend Const IDS_VBH_FNCSUB_GAUS_CUR_LTITLE     As Integer = 18237
Friend Const IDS_VBH_FNCSUB_GAUS_NEG_LTITLE     As Integer = 18238
''' <summary>
''' ROTATION, DISP, VELOC and ACCEL take 18239 to 18242, but DAF after ACCEL is 18044. ROT_VELOC and
''' ROT_ACCEL resume at 18243 and 18244, ROT_DAF is 18045, and SPEED continues at 18245. The DAF
''' pair lies between IMDMOL_SEL_DEFIN_OTH (18043) and IMDMOL_NUM_DIVIS (18046).
''' </summary>
Friend Const IDS_VBH_FNCSUB_ROTATION            As Integer = 18239
Friend Const IDS_VBH_FNCSUB_DISP                As Integer = 18240
Friend Const IDS_VBH_FNCSUB_VELOC               As Integer = 18241
Friend Const IDS_VBH_FNCSUB_ACCEL               As Integer = 18242
Friend Const IDS_VBH_FNCSUB_DAF                 As Integer = 18044
Friend Const IDS_VBH_FNCSUB_ROT_VELOC           As Integer = 18243
Friend Const IDS_VBH_FNCSUB_ROT_ACCEL           As Integer = 18244
Friend Const IDS_VBH_FNCSUB_ROT_DAF             As Integer = 18045
Friend Const IDS_VBH_FNCSUB_SPEED               As Integer = 18245
Friend Const IDS_VBH_FNCSUB_FORCE               As Integer = 18246
Friend Const IDS_VBH_FNCSUB_STRAIN              As Integer = 18247
Friend Const IDS_VBH_FNCSUB_TIME_HIS_TITLE      As Integer = 18248
Friend Const IDS_VBH_FNCSUB_TIME_TRN_TITLE      As Integer = 18249
Friend Const IDS_VBH_FNCSUB_AXIAL               As Integer = 18250
Friend Const IDS_VBH_FNCSUB_TIME_HIS_TITLEA     As Integer = 18251
Friend Const IDS_VBH_FNCSUB_TIME_FRC_TITLE      As Integer = 18252
''' <summary>
''' AXIAL_FRC_AXIS, SHR_FRC_AXIS, TIME_TRSN_TITLE and TRSN_FRC_AXIS hold 17401 to 17404, just below
''' TFM_VERNUM_NOT_INSTALL (17405). Their neighbours in the list are 18252 and 18253. A check that
''' VBH_FNCSUB values are at least 18158 would exclude these four.
''' </summary>
Friend Const IDS_VBH_FNCSUB_AXIAL_FRC_AXIS      As Integer = 17401
Friend Const IDS_VBH_FNCSUB_SHR_FRC_AXIS        As Integer = 17402
Friend Const IDS_VBH_FNCSUB_TIME_TRSN_TITLE     As Integer = 17403
Friend Const IDS_VBH_FNCSUB_TRSN_FRC_AXIS       As Integer = 17404
Friend Const IDS_VBH_FNCSUB_TIME_BEND_TITLE     As Integer = 18253
Friend Const IDS_VBH_FNCSUB_BEND_MOM_AXIS       As Integer = 18254
Friend Const IDS_VBH_FNCSUB_FRC_AXIS            As Integer = 18255
Friend Const IDS_VBH_FNCSUB_TIME_MOM_TITLE      As Integer = 18256
Friend Const IDS_VBH_FNCSUB_MOM_AXIS            As Integer = 18257
Friend Const IDS_VBH_FNCSUB_TIME_STRN_TITLE     As Integer = 18258
Friend Const IDS_VBH_FNCSUB_STRN_AXIS           As Integer = 18259
Friend Const IDS_VBH_FNCSUB_TIME_FLXSTRN_TITLE  As Integer = 18260
Friend Const IDS_VBH_FNCSUB_FLX_STRN_AXIS       As Integer = 18261
''' <summary>
''' The TOP, MID and BTM names come as a stress trio (18262 to 18264) followed by a strain trio
''' (18265 to 18267), so a STRN name is its STRS name plus 3. IMDCOC uses the same spacing but
''' spells the last one BOT, not BTM.
''' </summary>
Friend Const IDS_VBH_FNCSUB_TOP_STRS            As Integer = 18262
Friend Const IDS_VBH_FNCSUB_MID_STRS            As Integer = 18263
Friend Const IDS_VBH_FNCSUB_BTM_STRS            As Integer = 18264
Friend Const IDS_VBH_FNCSUB_TOP_STRN            As Integer = 18265
Friend Const IDS_VBH_FNCSUB_MID_STRN            As Integer = 18266
Friend Const IDS_VBH_FNCSUB_BTM_STRN            As Integer = 18267
Friend Const IDS_VBH_FNCSUB_SHR_AXIS            As Integer = 18268
Friend Const IDS_VBH_FNCSUB_IN_ELEM_AXIS        As Integer = 18269
Friend Const IDS_VBH_FNCSUB_IN_FRC_UNT_AXIS     As Integer = 18270
Friend Const IDS_VBH_FNCSUB_IN_MOM_UNT_AXIS     As Integer = 18271
''' <summary>
''' MEMB_STRS, MEMB_STRN, FLX_STRS and FLX_STRN are 18272 to 18275. They are ordered MEMB then FLX
''' rather than STRS then STRN, so here a STRN name is its STRS name plus 1.
''' </summary>
Friend Const IDS_VBH_FNCSUB_MEMB_STRS           As Integer = 18272
Friend Const IDS_VBH_FNCSUB_MEMB_STRN           As Integer = 18273
Friend Const IDS_VBH_FNCSUB_FLX_STRS            As Integer = 18274
Friend Const IDS_VBH_FNCSUB_FLX_STRN            As Integer = 18275
Friend Const IDS_VBH_FNCSUB_MEMB_STRN_AXIS      As Integer = 18276
Friend Const IDS_VBH_FNCSUB_FLX_CURV_AXIS       As Integer = 18277
Friend Const IDS_VBH_FNCSUB_SHR_GLB_AXIS        As Integer = 18278
Friend Const IDS_VBH_FNCSUB_STRESS_RES          As Integer = 18279
Friend Const IDS_VBH_FNCSUB_GLB_AXIS            As Integer = 18281
''' <summary>
''' NEG_FRMT (18282), the four SUM names (18283 to 18286) and ABS_FRMT (18287) follow GLB_AXIS
''' (18281) without a gap. 18280 is skipped just before GLB_AXIS.
''' </summary>
Friend Const IDS_VBH_FNCSUB_NEG_FRMT            As Integer = 18282
Friend Const IDS_VBH_FNCSUB_ABS_SUM             As Integer = 18283
Friend Const IDS_VBH_FNCSUB_ABS_TRNS_SUM        As Integer = 18284
Friend Const IDS_VBH_FNCSUB_SUM                 As Integer = 18285
Friend Const IDS_VBH_FNCSUB_TRNS_SUM            As Integer = 18286
Friend Const IDS_VBH_FNCSUB_ABS_FRMT            As Integer = 18287
''' <summary>
''' AXIAL_FRC, SHR_FRC, TORSION, BEND_MOM and MOM take 18288 to 18292. Their _AXIS counterparts are
''' AXIAL_FRC_AXIS 17401, SHR_FRC_AXIS 17402, BEND_MOM_AXIS 18254 and MOM_AXIS 18257, so appending
''' _AXIS does not give a fixed offset.
''' </summary>
Friend Const IDS_VBH_FNCSUB_AXIAL_FRC           As Integer = 18288
Friend Const IDS_VBH_FNCSUB_SHR_FRC             As Integer = 18289
Friend Const IDS_VBH_FNCSUB_TORSION             As Integer = 18290
Friend Const IDS_VBH_FNCSUB_BEND_MOM            As Integer = 18291
Friend Const IDS_VBH_FNCSUB_MOM                 As Integer = 18292
Friend Const IDS_VBH_FNCSUB_NEGATIVE            As Integer = 18293
Friend Const IDS_VBH_FNCSUB_DIR_ERTH_TITLE      As Integer = 18294
Friend Const IDS_VBH_FNCSUB_FRMT_TEXT_FILT      As Integer = 18295
Friend Const IDS_VBH_FNCSUB_TAB_TXT_FILT        As Integer = 18296
Friend Const IDS_VBH_FNCSUB_TAB_CVS_FILT        As Integer = 18297
''' <summary>
''' BAD_ANL_ORDER (18298) through EIGEN_ORDER (18302) close VBH_FNCSUB, and VEHICLE_LOADS_ATL
''' follows at 18303. The names ending in VEHICLE_LOADS_VLO are at 19658, 19659 and 19753.
''' </summary>
Friend Const IDS_VBH_FNCSUB_BAD_ANL_ORDER       As Integer = 18298
Friend Const IDS_VBH_FNCSUB_INC_VARIES          As Integer = 18299
Friend Const IDS_VBH_FNCSUB_NO_EIGEN_SEIS       As Integer = 18300
Friend Const IDS_VBH_FNCSUB_NO_EIGEN_MV         As Integer = 18301
Friend Const IDS_VBH_FNCSUB_EIGEN_ORDER         As Integer = 18302
Friend Const IDS_VEHICLE_LOADS_ATL              As Integer = 18303
''' <summary>
''' VBS_START runs from DIV at 18304 to THICK_BEAM_2D_DIV at 18383, without a skip up to TEMPERATURE
''' (18356). After that, 18357, 18359, 18360, 18366, 18367, 18371 and 18374 are skipped. 18364,
''' between DEAD_LOAD_D (18363) and DEAD_SURFACEING_D (18365), belongs to
''' VBH_UICINC_ILLEGAL_TEXT_START.
''' </summary>
Friend Const IDS_VBS_START_DIV                  As Integer = 18304
Friend Const IDS_VBS_START_UNIT_THICK           As Integer = 18305
''' <summary>
''' The SYM_ names run XZ, YZ, XY at 18308 to 18310, and the FIXED_ names run X, Y, Z, then XY, YZ,
''' XZ at 18311 to 18316. The two-letter pairs come in a different order under SYM_ and FIXED_, so
''' one axis pair has a different offset in each.
''' </summary>
Friend Const IDS_VBS_START_PINNED               As Integer = 18306
Friend Const IDS_VBS_START_FULL_FIXED           As Integer = 18307
Friend Const IDS_VBS_START_SYM_XZ               As Integer = 18308
Friend Const IDS_VBS_START_SYM_YZ               As Integer = 18309
Friend Const IDS_VBS_START_SYM_XY               As Integer = 18310
Friend Const IDS_VBS_START_FIXED_X              As Integer = 18311
Friend Const IDS_VBS_START_FIXED_Y              As Integer = 18312
Friend Const IDS_VBS_START_FIXED_Z              As Integer = 18313
Friend Const IDS_VBS_START_FIXED_XY             As Integer = 18314
Friend Const IDS_VBS_START_FIXED_YZ             As Integer = 18315
Friend Const IDS_VBS_START_FIXED_XZ             As Integer = 18316
Friend Const IDS_VBS_START_COMP_BEAM            As Integer = 18317
Friend Const IDS_VBS_START_COMP_SHELL           As Integer = 18318
Friend Const IDS_VBS_START_COMP_HX16L           As Integer = 18319
Friend Const IDS_VBS_START_COMP_PN12L           As Integer = 18320
Friend Const IDS_VBS_START_DEAD_STEEL           As Integer = 18321
Friend Const IDS_VBS_START_DEAD_CONCRETE        As Integer = 18322
Friend Const IDS_VBS_START_SUP_DEAD_SURF        As Integer = 18323
Friend Const IDS_VBS_START_SUP_DEAD_OTHER       As Integer = 18324
Friend Const IDS_VBS_START_WIND_ERECTION        As Integer = 18325
Friend Const IDS_VBS_START_WIND_DL_SDL          As Integer = 18326
Friend Const IDS_VBS_START_WIND_DL_SDL_OTHER    As Integer = 18327
Friend Const IDS_VBS_START_TEMP_REST_MOVE       As Integer = 18328
Friend Const IDS_VBS_START_TEMP_FRICTION_BEAR   As Integer = 18329
Friend Const IDS_VBS_START_TEMP_DIFF            As Integer = 18330
Friend Const IDS_VBS_START_EARTH_PRESS_VERT     As Integer = 18331
Friend Const IDS_VBS_START_EARTH_PRESS_NONVERT  As Integer = 18332
Friend Const IDS_VBS_START_ERECTION_LOAD        As Integer = 18333
Friend Const IDS_VBS_START_DIFF_SETTLE          As Integer = 18334
Friend Const IDS_VBS_START_USER_LOAD            As Integer = 18335
''' <summary>
''' DEAD_LOAD (18336) and DEAD_LOAD_D (18363) are separate constants. So are SURFACING (18337) and
''' SURFACEING_LOAD (18348), whose spellings differ. A reference has to match the spelling exactly
''' to compile to the intended number.
''' </summary>
Friend Const IDS_VBS_START_DEAD_LOAD            As Integer = 18336
Friend Const IDS_VBS_START_SURFACING            As Integer = 18337
Friend Const IDS_VBS_START_OVERBURDEN           As Integer = 18338
Friend Const IDS_VBS_START_EARTH_PRESS_ACTIVE   As Integer = 18339
Friend Const IDS_VBS_START_EARTH_PRESS_PASSIVE  As Integer = 18340
Friend Const IDS_VBS_START_WATER_PRESS          As Integer = 18341
Friend Const IDS_VBS_START_SUP_YIELD_CASE       As Integer = 18342
Friend Const IDS_VBS_START_SHRINKAGE            As Integer = 18343
Friend Const IDS_VBS_START_PRESTRESS_FORCE_0    As Integer = 18344
Friend Const IDS_VBS_START_PRESTRESS_FORCE_T1   As Integer = 18345
Friend Const IDS_VBS_START_PRESTRESS_FORCE_T2   As Integer = 18346
Friend Const IDS_VBS_START_USER_PERM_LOAD       As Integer = 18347
Friend Const IDS_VBS_START_SURFACEING_LOAD      As Integer = 18348
Friend Const IDS_VBS_START_BRAKING_FORCE        As Integer = 18349
Friend Const IDS_VBS_START_ICE_CURRENT          As Integer = 18350
Friend Const IDS_VBS_START_WIND_LOAD            As Integer = 18351
Friend Const IDS_VBS_START_WATER_LOAD           As Integer = 18352
Friend Const IDS_VBS_START_FATIGUE_LOAD         As Integer = 18353
Friend Const IDS_VBS_START_LATERAL_FORCE        As Integer = 18354
Friend Const IDS_VBS_START_SNOW_LOAD            As Integer = 18355
Friend Const IDS_VBS_START_TEMPERATURE          As Integer = 18356
Friend Const IDS_VBS_START_SURCHARGE As Integer = 18358
Friend Const IDS_VBS_START_ACCIDENT_LOAD        As Integer = 18361
Friend Const IDS_VBS_START_USER_VAR_LOAD        As Integer = 18362
Friend Const IDS_VBS_START_DEAD_LOAD_D          As Integer = 18363
Friend Const IDS_VBS_START_DEAD_SURFACEING_D    As Integer = 18365
Friend Const IDS_VBS_START_DEAD_LOAD_OTHER_D    As Integer = 18368
Friend Const IDS_VBS_START_WIND_LOAD_W          As Integer = 18369
Friend Const IDS_VBS_START_ACCIDENTAL_CRASH_CO  As Integer = 18370
Friend Const IDS_VBS_START_IMPACT_I             As Integer = 18372
Friend Const IDS_VBS_START_SOIL_PRESS_VERT_H    As Integer = 18373
Friend Const IDS_VBS_START_SOIL_PRESS_NONVERT_H As Integer = 18375
Friend Const IDS_VBS_START_BRAKING_BK           As Integer = 18376
Friend Const IDS_VBS_START_EARTHQUAKE_E         As Integer = 18377
Friend Const IDS_VBS_START_CENTRIFUGAL_CF       As Integer = 18378
Friend Const IDS_VBS_START_TEMPERATURE_Q        As Integer = 18379
Friend Const IDS_VBS_START_SETTLE_CREEP_SHRINK_G As Integer = 18380
''' <summary>
''' GRILL_ELEM_DIV, THICK_BEAM_3D_DIV and THICK_BEAM_2D_DIV close VBS_START at 18381 to 18383. They
''' share the DIV ending with START_DIV at 18304, but their values are unrelated to it.
''' </summary>
Friend Const IDS_VBS_START_GRILL_ELEM_DIV       As Integer = 18381
Friend Const IDS_VBS_START_THICK_BEAM_3D_DIV    As Integer = 18382
Friend Const IDS_VBS_START_THICK_BEAM_2D_DIV    As Integer = 18383
''' <summary>
''' TFMBITMAP takes REBAR1 at 18384, skips 18385, and runs REBAR2 through CHINA_VEC_II4 at 18386 to
''' 18392. REBAR1 and REBAR2 are two apart, while REBAR2 to REBAR4 step by one. The GRIL names with
''' this stem are 18832 to 18834.
''' </summary>
Friend Const IDS_TFMBITMAP_REBAR1               As Integer = 18384
Friend Const IDS_TFMBITMAP_REBAR2               As Integer = 18386
Friend Const IDS_TFMBITMAP_REBAR3               As Integer = 18387
Friend Const IDS_TFMBITMAP_REBAR4               As Integer = 18388
Friend Const IDS_TFMBITMAP_CRACK                As Integer = 18389
Friend Const IDS_TFMBITMAP_CHINA_VEC_I          As Integer = 18390
Friend Const IDS_TFMBITMAP_CHINA_VEC_II         As Integer = 18391
Friend Const IDS_TFMBITMAP_CHINA_VEC_II4        As Integer = 18392
''' <summary>
''' The TFM_ATL names split into two blocks, 18393 to 18402 and 18409 to 18415, with the VEC names
''' between them at 18403 to 18408. NO_VECHICLES and INVALID_FILE_ALT_VECHICLES are spelled as
''' shown.
''' </summary>
Friend Const IDS_TFM_ATL_NO_NEGATIVE_SPAN       As Integer = 18393
Friend Const IDS_TFM_ATL_MUST_SELECT_COMB       As Integer = 18394
Friend Const IDS_TFM_ATL_NO_VECHICLES           As Integer = 18395
Friend Const IDS_TFM_ATL_INVALID_FILE_ALT_VECHICLES  As Integer = 18396
Friend Const IDS_TFM_ATL_INVALID_LANE_WIDTH_TAB  As Integer = 18397
Friend Const IDS_TFM_ATL_NUM_HB_UNITS           As Integer = 18398
Friend Const IDS_TFM_ATL_INVALID_SLS_FACTOR_LIST  As Integer = 18399
Friend Const IDS_TFM_ATL_INVALID_ULS_FACTOR_LIST  As Integer = 18400
Friend Const IDS_TFM_ATL_INVALID_SELECTION      As Integer = 18401
Friend Const IDS_TFM_ATL_KEL_LOAD_NAME          As Integer = 18402
Friend Const IDS_TFM_VEC_TOP                    As Integer = 18403
Friend Const IDS_TFM_VEC_CENTRE                 As Integer = 18404
Friend Const IDS_TFM_VEC_BOTTOM                 As Integer = 18405
Friend Const IDS_TFM_VEC_BOTTOM_LEFT            As Integer = 18406
Friend Const IDS_TFM_VEC_CENTRE_LEFT            As Integer = 18407
Friend Const IDS_TFM_VEC_TOP_LEFT               As Integer = 18408
''' <summary>
''' The six names from NO_MODEL (18410) to NO_2D_ELEMENTS (18415) line up one to one with the six
''' VBS_ATLOPN names at 18495 to 18500, each 85 higher. VERT_AXIS_NOT_Z, for example, is 18413 here
''' and 18498 there. The two sets remain distinct constants.
''' </summary>
Friend Const IDS_TFM_ATL_CHINA_LANE_LOAD        As Integer = 18409
Friend Const IDS_TFM_ATL_NO_MODEL                As Integer = 18410
Friend Const IDS_TFM_ATL_NO_INF_LINESURF          As Integer = 18411
Friend Const IDS_TFM_ATL_POS_XY_QUAD      As Integer = 18412
Friend Const IDS_TFM_ATL_VERT_AXIS_NOT_Z      As Integer = 18413
Friend Const IDS_TFM_ATL_NO_QUAD_ELEMENTS      As Integer = 18414
Friend Const IDS_TFM_ATL_NO_2D_ELEMENTS      As Integer = 18415
Friend Const IDS_TFM_INF_LEAST_ONE_INF                              As Integer = 18416
Friend Const IDS_TFM_INF_NO_INF_PARAMS                              As Integer = 18417
''' <summary>
''' VBS_SLBDES takes 18418 to 18421 and 18423 to 18426, with VBH_FNCSUB_BLANK_AXLE at 18422 between
''' them. 18427 and 18428 are then skipped before the TFM_SLBDES_GENERIC names at 18429 to 18432,
''' spelled with RESLUT and RESLUTS.
''' </summary>
Friend Const IDS_VBS_SLBDES_MUST_LOAD_MYS               As Integer = 18418
Friend Const IDS_VBS_SLBDES_MUST_LOAD_MYS_MDL               As Integer = 18419
Friend Const IDS_VBS_SLBDES_LONG_RES_MSG      As Integer = 18420
Friend Const IDS_VBS_SLBDES_INPLANE_NOT_USED              As Integer = 18421
Friend Const IDS_VBH_FNCSUB_BLANK_AXLE                     As Integer = 18422
Friend Const IDS_VBS_SLBDES_ACTIVE_LCASE_ENTITY   As Integer = 18423
Friend Const IDS_VBS_SLBDES_ACTIVE_LCASE_COMPONENT As Integer = 18424
Friend Const IDS_VBS_SLBDES_NO_RES_COMP_SET As Integer = 18425
Friend Const IDS_VBS_SLBDES_DO_SLAB_DES As Integer = 18426
Friend Const IDS_TFM_SLBDES_GENERIC_RESLUTS_ENTITY As Integer = 18429
Friend Const IDS_TFM_SLBDES_GENERIC_RESLUT_BARDIAM As Integer = 18430
Friend Const IDS_TFM_SLBDES_GENERIC_RESLUT_STEELAREA As Integer = 18431
Friend Const IDS_TFM_SLBDES_GENERIC_RESLUT_KFACTOR As Integer = 18432
Friend Const IDS_VBS_SLBDES_COMPONENT_NOT_SAME As Integer = 18433
Friend Const IDS_VBS_SLBDES_COMPONENT_NOT_SAME_TEXT As Integer = 18434
Friend Const IDS_VBS_SLBDES_RESULT_COL_NOT_FOUND As Integer = 18435
''' <summary>
''' CRKDES takes 18436 to 18438, skips 18439, and ends at 18443. ACTIVE_LCASE_ENTITY and
''' ACTIVE_LCASE_COMPONENT appear under SLBDES as 18423 and 18424 and under CRKDES as 18437 and
''' 18438, fourteen higher. The stem is what selects the pair.
''' </summary>
Friend Const IDS_VBS_CRKDES_ENTITY_STRESS_COMP As Integer = 18436
Friend Const IDS_VBS_CRKDES_ACTIVE_LCASE_ENTITY As Integer = 18437
Friend Const IDS_VBS_CRKDES_ACTIVE_LCASE_COMPONENT As Integer = 18438
Friend Const IDS_VBS_CRKDES_NO_COMPONENT_ACTIVE As Integer = 18440
Friend Const IDS_VBS_CRKDES_CRACK_CHECK As Integer = 18441
Friend Const IDS_TFM_CRKDES_GENERIC_CRACK_PASS As Integer = 18442
Friend Const IDS_TFM_CRKDES_GENERIC_CRACK_SIZE As Integer = 18443
''' <summary>
''' VBH_BEMSHL runs from COMPUTE_SLICE_MSG at 18444 to ONLY_FOR_IA_OF_2 at 18494, and 18490 is its
''' only skipped number. Four more VBH_BEMSHL names lie elsewhere: ISO_ELAS at 19183, NLC at 19890,
''' SELECTED at 19902 and SLICE_Z_IN_SCREEN_Z at 20045.
''' </summary>
Friend Const IDS_VBH_BEMSHL_COMPUTE_SLICE_MSG As Integer = 18444
Friend Const IDS_VBH_BEMSHL_DET_CONTRIBUTORS As Integer = 18445
Friend Const IDS_VBH_BEMSHL_PROCESS_NEG_SIDE As Integer = 18446
Friend Const IDS_VBH_BEMSHL_ERRORS_IN_SLICING As Integer = 18447
Friend Const IDS_VBH_BEMSHL_PROCESS_SLICE_SIDE As Integer = 18448
Friend Const IDS_VBH_BEMSHL_PROCESS_ELEMENT As Integer = 18449
Friend Const IDS_VBH_BEMSHL_BEAM_NUM_INTERSECT As Integer = 18450
Friend Const IDS_VBH_BEMSHL_BUILD_RES_ASS_ELEM_GRP As Integer = 18451
Friend Const IDS_VBH_BEMSHL_NO_POINT_NODE_SELECT As Integer = 18452
Friend Const IDS_VBH_BEMSHL_DISTANCE_NAN As Integer = 18453
''' <summary>
''' WIDTH_NOT_POS and WIDTH_NOT_POS2 are 18454 and 18455, and NO_SPLINES and NO_SPLINES_TXT_WIN are
''' 18459 and 18460. In both pairs the suffixed form is one above the plain form.
''' </summary>
Friend Const IDS_VBH_BEMSHL_WIDTH_NOT_POS As Integer = 18454
Friend Const IDS_VBH_BEMSHL_WIDTH_NOT_POS2 As Integer = 18455
Friend Const IDS_VBH_BEMSHL_NO_MDL_OR_MYS As Integer = 18456
Friend Const IDS_VBH_BEMSHL_DET_VALID_ELEMS As Integer = 18457
Friend Const IDS_VBH_BEMSHL_NUM_VIS_ELEMS As Integer = 18458
Friend Const IDS_VBH_BEMSHL_NO_SPLINES As Integer = 18459
Friend Const IDS_VBH_BEMSHL_NO_SPLINES_TXT_WIN As Integer = 18460
''' <summary>
''' The GRP_ names take 18461 to 18465 in the order THICK_SHELLS, THIN_SHELLS, SEMILOOF_SHELLS,
''' THICK_BEAMS, THIN_BEAMS. An index from 0 to 4 in that order equals the value minus 18461, but
''' only while these literals stay as written.
''' </summary>
Friend Const IDS_VBH_BEMSHL_GRP_THICK_SHELLS As Integer = 18461
Friend Const IDS_VBH_BEMSHL_GRP_THIN_SHELLS As Integer = 18462
Friend Const IDS_VBH_BEMSHL_GRP_SEMILOOF_SHELLS As Integer = 18463
Friend Const IDS_VBH_BEMSHL_GRP_THICK_BEAMS As Integer = 18464
Friend Const IDS_VBH_BEMSHL_GRP_THIN_BEAMS As Integer = 18465
Friend Const IDS_VBH_BEMSHL_INFINITE_POINT_PRJ As Integer = 18466
Friend Const IDS_VBH_BEMSHL_INFINITE_NODE_PRJ As Integer = 18467
Friend Const IDS_VBH_BEMSHL_ADDING_ELEMS As Integer = 18468
''' <summary>
''' SLICEORIGIN and SLICELOCALX, Y and Z take 18469 to 18472, so LOCALX is ORIGIN plus 1 and LOCALZ
''' is ORIGIN plus 3. SLICE_TITLE is 18473, and SLICE_LC_NAME with its NEGZ and POSZ forms follows
''' at 18474 to 18476.
''' </summary>
Friend Const IDS_VBH_BEMSHL_SLICEORIGIN As Integer = 18469
Friend Const IDS_VBH_BEMSHL_SLICELOCALX As Integer = 18470
Friend Const IDS_VBH_BEMSHL_SLICELOCALY As Integer = 18471
Friend Const IDS_VBH_BEMSHL_SLICELOCALZ As Integer = 18472
Friend Const IDS_VBH_BEMSHL_SLICE_TITLE As Integer = 18473
Friend Const IDS_VBH_BEMSHL_SLICE_LC_NAME As Integer = 18474
Friend Const IDS_VBH_BEMSHL_SLICE_LC_NAME_NEGZ As Integer = 18475
Friend Const IDS_VBH_BEMSHL_SLICE_LC_NAME_POSZ As Integer = 18476
Friend Const IDS_VBH_BEMSHL_POINT As Integer = 18477
Friend Const IDS_VBH_BEMSHL_NODE As Integer = 18478
Friend Const IDS_VBH_BEMSHL_MULTI_PRJ_CONECTION As Integer = 18479
Friend Const IDS_VBH_BEMSHL_MULTI_PRJ_LINE As Integer = 18480
''' <summary>
''' The distance checks run from NEED_INC_DISTS (18481) to LOCATION_TO_LARGE (18489) and mix INC and
''' ABS forms. NEG_INC_DIST is 18486 and NEG_ABS_DIST is 18488, with INC_DIST_TO_BIG between them at
''' 18487.
''' </summary>
Friend Const IDS_VBH_BEMSHL_NEED_INC_DISTS As Integer = 18481
Friend Const IDS_VBH_BEMSHL_INVAL_INC_DISTS As Integer = 18482
Friend Const IDS_VBH_BEMSHL_ENTER_ABS_DISTS As Integer = 18483
Friend Const IDS_VBH_BEMSHL_INVAL_AT_CHAR As Integer = 18484
Friend Const IDS_VBH_BEMSHL_INVAL_ABS_DISTS As Integer = 18485
Friend Const IDS_VBH_BEMSHL_NEG_INC_DIST As Integer = 18486
Friend Const IDS_VBH_BEMSHL_INC_DIST_TO_BIG As Integer = 18487
Friend Const IDS_VBH_BEMSHL_NEG_ABS_DIST As Integer = 18488
Friend Const IDS_VBH_BEMSHL_LOCATION_TO_LARGE As Integer = 18489
Friend Const IDS_VBH_BEMSHL_NO_VALID_PRJ_FOR_POINT As Integer = 18491
Friend Const IDS_VBH_BEMSHL_NO_VALID_PRJ_FOR_LOC As Integer = 18492
Friend Const IDS_VBH_BEMSHL_NO_LINE_SELECTED As Integer = 18493
Friend Const IDS_VBH_BEMSHL_ONLY_FOR_IA_OF_2 As Integer = 18494
Friend Const IDS_VBS_ATLOPN_NO_MDL As Integer = 18495
Friend Const IDS_VBS_ATLOPN_NO_INFLUENCE_GEOM As Integer = 18496
Friend Const IDS_VBS_ATLOPN_COORDS_NOT_POSTIVE As Integer = 18497
Friend Const IDS_VBS_ATLOPN_VERT_AXIS_NOT_Z As Integer = 18498
Friend Const IDS_VBS_ATLOPN_CANT_LOAD_QUADRATIC As Integer = 18499
Friend Const IDS_VBS_ATLOPN_NO_2D_ELEMENTS As Integer = 18500
''' <summary>
''' TFM_GENERIC resumes with STRESS at 18501, skips 18502, and has MDL_FILT and XLS_FILT at 18503
''' and 18504. XLSX_FILT takes 19703, inside the UICPST run between 19702 and 19704. BAT_TXT_FILT
''' and USER_TITLE_OPT_QUO continue the lower count at 18505 and 18506.
''' </summary>
Friend Const IDS_TFM_GENERIC_STRESS As Integer = 18501
Friend Const IDS_TFM_GENERIC_MDL_FILT As Integer = 18503
Friend Const IDS_TFM_GENERIC_XLS_FILT As Integer = 18504
Friend Const IDS_TFM_GENERIC_XLSX_FILT As Integer = 19703
Friend Const IDS_TFM_GENERIC_BAT_TXT_FILT As Integer = 18505
Friend Const IDS_TFM_GENERIC_USER_TITLE_OPT_QUO As Integer = 18506
''' <summary>
''' VBUTILS starts with six NEG_ names at 18507 to 18512, ordered BRACKETS, PREMINUS, PREMINUS_GAP,
''' POSTMINUS, POSTMINUS_GAP, NONSPECIFIC. Each _GAP form is therefore one above its plain form.
''' </summary>
Friend Const IDS_VBUTILS_NEG_BRACKETS As Integer = 18507
Friend Const IDS_VBUTILS_NEG_PREMINUS As Integer = 18508
Friend Const IDS_VBUTILS_NEG_PREMINUS_GAP As Integer = 18509
Friend Const IDS_VBUTILS_NEG_POSTMINUS As Integer = 18510
Friend Const IDS_VBUTILS_NEG_POSTMINUS_GAP As Integer = 18511
Friend Const IDS_VBUTILS_NEG_NONSPECIFIC As Integer = 18512
''' <summary>
''' From INVAL_ARRAY_COUNT (18513) to CANT_MESH_SURF (18527) the values run without a skip. 18528 is
''' skipped before SURF_HOLE, and the run continues to NAT_COORD_OUT_RANGE at 18540. Later VBUTILS
''' skips are 18541, 18544, 18546, 18549, 18550 and 18559.
''' </summary>
Friend Const IDS_VBUTILS_INVAL_ARRAY_COUNT As Integer = 18513
Friend Const IDS_VBUTILS_HELP_TRIG_NOT_SET As Integer = 18514
Friend Const IDS_VBUTILS_ERROR_VCPROD As Integer = 18515
Friend Const IDS_VBUTILS_ERROR_MATRIX_INV As Integer = 18516
''' <summary>
''' SELECT_INVAL (18519) sits between MUST_BE_NUM (18518) and MUST_BE_NUM_RANGE (18520), so the
''' RANGE form is two above the plain form. MUST_BE_GT, another VBUTILS name, is 19499.
''' </summary>
Friend Const IDS_VBUTILS_MUST_BE_POS As Integer = 18517
Friend Const IDS_VBUTILS_MUST_BE_NUM As Integer = 18518
Friend Const IDS_VBUTILS_SELECT_INVAL As Integer = 18519
Friend Const IDS_VBUTILS_MUST_BE_NUM_RANGE As Integer = 18520
Friend Const IDS_VBUTILS_FILE_NON_EXIST As Integer = 18521
Friend Const IDS_VBUTILS_ADD_SEC_TO_FILE As Integer = 18522
Friend Const IDS_VBUTILS_DEL_SEC_FROM_FILE As Integer = 18523
Friend Const IDS_VBUTILS_NON_DEFINED As Integer = 18524
Friend Const IDS_VBUTILS_SEC_PROP_CALC As Integer = 18525
Friend Const IDS_VBUTILS_USE_ASS_MAT As Integer = 18526
Friend Const IDS_VBUTILS_CANT_MESH_SURF As Integer = 18527
Friend Const IDS_VBUTILS_SURF_HOLE As Integer = 18529
Friend Const IDS_VBUTILS_CALC_SEC_PROP As Integer = 18530
Friend Const IDS_VBUTILS_OUT_SURF As Integer = 18531
Friend Const IDS_VBUTILS_OUT_SURF_HOLE As Integer = 18532
Friend Const IDS_VBUTILS_CALC_SHEAR As Integer = 18533
Friend Const IDS_VBUTILS_SHEAR_AREA_NOT_CALC As Integer = 18534
Friend Const IDS_VBUTILS_VERT_LINES As Integer = 18535
Friend Const IDS_VBUTILS_HORZ_LINES As Integer = 18536
Friend Const IDS_VBUTILS_BAD_PARALLEL As Integer = 18537
Friend Const IDS_VBUTILS_POINT_NOT_IN_ARC As Integer = 18538
Friend Const IDS_VBUTILS_LINE_MUST_MESH As Integer = 18539
Friend Const IDS_VBUTILS_NAT_COORD_OUT_RANGE As Integer = 18540
Friend Const IDS_VBUTILS_BAD_MODE_SWITCH As Integer = 18542
Friend Const IDS_VBUTILS_BAD_NUM_NODES As Integer = 18543
Friend Const IDS_VBUTILS_BAD_SHAPE_CODE As Integer = 18545
Friend Const IDS_VBUTILS_SCAN_FILE As Integer = 18547
Friend Const IDS_VBUTILS_FIRST_LINE_NOT_CONECT As Integer = 18548
Friend Const IDS_VBUTILS_PATH_NOT_CONTINUOUS As Integer = 18551
Friend Const IDS_VBUTILS_BRANCH_PATH As Integer = 18552
Friend Const IDS_VBUTILS_CLOSED_LOOP As Integer = 18553
Friend Const IDS_VBUTILS_PROCES_STEP As Integer = 18554
Friend Const IDS_VBUTILS_USE_OLD_CALC As Integer = 18555
''' <summary>
''' FAIL_LOADED_NODES is 18556 and CALC_MFORCE_EIGEN 18557. The FAIL_ALLOC_ names then skip 18559:
''' EIGEN_NODE is 18558, FORCE_VECT 18560, DISP_VECT 18561 and INC_NODE_VECT 18562.
''' </summary>
Friend Const IDS_VBUTILS_FAIL_LOADED_NODES As Integer = 18556
Friend Const IDS_VBUTILS_CALC_MFORCE_EIGEN As Integer = 18557
Friend Const IDS_VBUTILS_FAIL_ALLOC_EIGEN_NODE As Integer = 18558
Friend Const IDS_VBUTILS_FAIL_ALLOC_FORCE_VECT As Integer = 18560
Friend Const IDS_VBUTILS_FAIL_ALLOC_DISP_VECT As Integer = 18561
Friend Const IDS_VBUTILS_FAIL_ALLOC_INC_NODE_VECT As Integer = 18562
Friend Const IDS_VBUTILS_CALC_MOD_FORCES As Integer = 18563
Friend Const IDS_VBUTILS_NO_EIGENVECT_INFO As Integer = 18564
Friend Const IDS_VBUTILS_BUILD_GROUP As Integer = 18565
Friend Const IDS_VBUTILS_DONE As Integer = 18566
''' <summary>
''' VBH_UICINC runs from OLD_EXECL at 18567 to RAIL_JOINT at 18728. Numbers skipped inside it
''' include 18568, 18588, 18606 to 18608, 18614 to 18616, 18628, 18695, 18712 and 18720 to 18727.
''' The stem has four more names at 19749 to 19752. TFM_UICINC is a different set, with values from
''' 19506 and from 19667.
''' </summary>
Friend Const IDS_VBH_UICINC_OLD_EXECL As Integer = 18567
Friend Const IDS_VBH_UICINC_OLD_FORMAT As Integer = 18569
Friend Const IDS_VBH_UICINC_WORKSHEET_NAMES As Integer = 18570
Friend Const IDS_VBH_UICINC_INVAL_ECCENTRICITY As Integer = 18571
Friend Const IDS_VBH_UICINC_NUM_OF_SPANS As Integer = 18572
Friend Const IDS_VBH_UICINC_LESS_GRTR_SPANS As Integer = 18573
Friend Const IDS_VBH_UICINC_NUM_TRACKS As Integer = 18574
Friend Const IDS_VBH_UICINC_LESS_GRTR_TRACKS As Integer = 18575
Friend Const IDS_VBH_UICINC_LEFT_EMB_LEN As Integer = 18576
Friend Const IDS_VBH_UICINC_RIGHT_EMB_LEN As Integer = 18577
Friend Const IDS_VBH_UICINC_LEFT_EMB_HAS_LEN As Integer = 18578
Friend Const IDS_VBH_UICINC_RIGHT_EMB_HAS_LEN As Integer = 18579
''' <summary>
''' GEOM_TITLE_B4_MUST_BE_RAIL (18580) and GEOM_TITLE_B25_MUST_BE_RAIL (18625) differ only in the
''' token after TITLE_. So do the MAT names B4 (18585) and B36 (18626). The later GEOM and MAT names
''' are neighbours, while the B4 pair is five apart.
''' </summary>
Friend Const IDS_VBH_UICINC_GEOM_TITLE_B4_MUST_BE_RAIL As Integer = 18580
''' <summary>
''' The GEOM and MAT property checks repeat one layout: INVAL_RAIL_..._PROPS, INVAL_..._PROP,
''' DUP_..._PROP, INVAL_..._PROP_NUM. GEOM holds them at 18581 to 18584. MAT holds them at 18586,
''' 18587, 18589 and 18590 because 18588 is skipped. A MAT name is five above its GEOM form for the
''' first two and six above for the last two.
''' </summary>
Friend Const IDS_VBH_UICINC_INVAL_RAIL_GEOM_PROPS As Integer = 18581
Friend Const IDS_VBH_UICINC_INVAL_GEOM_PROP As Integer = 18582
Friend Const IDS_VBH_UICINC_DUP_GEOM_PROP As Integer = 18583
Friend Const IDS_VBH_UICINC_INVAL_GEOM_PROP_NUM As Integer = 18584
Friend Const IDS_VBH_UICINC_MAT_TITLE_B4_MUST_BE_RAIL As Integer = 18585
Friend Const IDS_VBH_UICINC_INVAL_RAIL_MAT_PROPS As Integer = 18586
Friend Const IDS_VBH_UICINC_INVAL_MAT_PROP As Integer = 18587
Friend Const IDS_VBH_UICINC_DUP_MAT_PROP As Integer = 18589
Friend Const IDS_VBH_UICINC_INVAL_MAT_PROP_NUM As Integer = 18590
Friend Const IDS_VBH_UICINC_SPAN_SEG_GRT_ELEM_SIZE As Integer = 18591
''' <summary>
''' The stem is spelled PEIR in PEIR_SUP_HEIGHT_LEFT (18592), PARTIAL_PEIR_HIGHT_INFO (18598) and
''' PEIR_LEFT_RIGHT_DIFF (18627), and PIER elsewhere. A reference with the other spelling does not
''' bind to these constants.
''' </summary>
Friend Const IDS_VBH_UICINC_PEIR_SUP_HEIGHT_LEFT As Integer = 18592
Friend Const IDS_VBH_UICINC_PIER_SUPPORT As Integer = 18593
Friend Const IDS_VBH_UICINC_PIER_BEARING_SPRNG As Integer = 18594
Friend Const IDS_VBH_UICINC_PIER_MAT_PROP As Integer = 18595
Friend Const IDS_VBH_UICINC_PIER_GEOM_PROP As Integer = 18596
Friend Const IDS_VBH_UICINC_PIER_HEIGHT_LESS_ZERO As Integer = 18597
Friend Const IDS_VBH_UICINC_PARTIAL_PEIR_HIGHT_INFO As Integer = 18598
Friend Const IDS_VBH_UICINC_PIER_LEFT_END As Integer = 18599
Friend Const IDS_VBH_UICINC_PIER_RIGHT_END As Integer = 18600
Friend Const IDS_VBH_UICINC_PIER_SPAN As Integer = 18601
Friend Const IDS_VBH_UICINC_LEN_SEG_FOR_SPAN As Integer = 18602
Friend Const IDS_VBH_UICINC_GEOM_ASS_FOR_SPAN As Integer = 18603
Friend Const IDS_VBH_UICINC_EXIST_GEOM_PROP As Integer = 18604
Friend Const IDS_VBH_UICINC_MAT_ASS_FOR_SPAN As Integer = 18605
Friend Const IDS_VBH_UICINC_EXIST_MAT_PROP As Integer = 18609
Friend Const IDS_VBH_UICINC_ECCENTRICITY_RAIL_SLAB As Integer = 18610
''' <summary>
''' INVAL_ID_JOINT to JOINT_TRACK_POS_OUTSIDE take 18611 to 18613, and 18614 to 18616 are skipped
''' before INIT_JOINT_GAP (18617). The joint names continue to JOINT_PREV_GAP at 18621, with
''' SLAB_TEMP_NAN and RAIL_TEMP_NAN following at 18622 and 18623.
''' </summary>
Friend Const IDS_VBH_UICINC_INVAL_ID_JOINT As Integer = 18611
Friend Const IDS_VBH_UICINC_JOINT_TRACK_POS As Integer = 18612
Friend Const IDS_VBH_UICINC_JOINT_TRACK_POS_OUTSIDE As Integer = 18613
Friend Const IDS_VBH_UICINC_INIT_JOINT_GAP As Integer = 18617
Friend Const IDS_VBH_UICINC_INIT_JOINT_GAP_MISSING As Integer = 18618
Friend Const IDS_VBH_UICINC_JOINT_EMBANK_GAP As Integer = 18619
Friend Const IDS_VBH_UICINC_MULIPLE_JOINTS As Integer = 18620
Friend Const IDS_VBH_UICINC_JOINT_PREV_GAP As Integer = 18621
Friend Const IDS_VBH_UICINC_SLAB_TEMP_NAN As Integer = 18622
Friend Const IDS_VBH_UICINC_RAIL_TEMP_NAN As Integer = 18623
''' <summary>
''' NO_OF_SPANS (18624) and NUM_OF_SPANS (18572) are different identifiers with different values.
''' Both SPRING and SPRNG spellings occur, as in UNLOAD_SPRING_WIDTH (18702) and UNLOAD_BILIN_SPRNG
''' (18629), and they are not interchangeable.
''' </summary>
Friend Const IDS_VBH_UICINC_NO_OF_SPANS As Integer = 18624
Friend Const IDS_VBH_UICINC_GEOM_TITLE_B25_MUST_BE_RAIL As Integer = 18625
Friend Const IDS_VBH_UICINC_MAT_TITLE_B36_MUST_BE_RAIL As Integer = 18626
Friend Const IDS_VBH_UICINC_PEIR_LEFT_RIGHT_DIFF As Integer = 18627
Friend Const IDS_VBH_UICINC_UNLOAD_BILIN_SPRNG As Integer = 18629
Friend Const IDS_VBH_UICINC_LOAD_BILIN_SPRNG As Integer = 18630
Friend Const IDS_VBH_UICINC_CONTACT_STIFF As Integer = 18631
Friend Const IDS_VBH_UICINC_LIFT_OFF_FORCE As Integer = 18632
Friend Const IDS_VBH_UICINC_LIFT_OFF_STRNG As Integer = 18633
Friend Const IDS_VBH_UICINC_LOAD_DETC As Integer = 18634
''' <summary>
''' After MUST_BE_RAIL_1_OR_2 (18635) the values step by two: ILLEGAL_TEXT_IN_LOAD is 18637,
''' START_LOAD_NOT_WITHIN 18639, END_LOAD_NOT_WITHIN 18641 and ILLEGAL_TEXT_IN_ENDPOS 18643. No
''' constant here holds 18636, 18638, 18640 or 18642. ILLEGAL_TEXT_START, listed among them, is
''' 18364, inside the VBS_START range.
''' </summary>
Friend Const IDS_VBH_UICINC_MUST_BE_RAIL_1_OR_2 As Integer = 18635
Friend Const IDS_VBH_UICINC_ILLEGAL_TEXT_IN_LOAD As Integer = 18637
Friend Const IDS_VBH_UICINC_START_LOAD_NOT_WITHIN As Integer = 18639
Friend Const IDS_VBH_UICINC_ILLEGAL_TEXT_START As Integer = 18364
Friend Const IDS_VBH_UICINC_END_LOAD_NOT_WITHIN As Integer = 18641
Friend Const IDS_VBH_UICINC_ILLEGAL_TEXT_IN_ENDPOS As Integer = 18643
''' <summary>
''' START_GRT_END_POS (18644) returns to steps of one. From INTR_SPRNG_RAIL (18650) the values run
''' without a skip to LH_ABUT_BEAR at 18694, and 18695 is skipped before DEFINE_SPAN (18696).
''' </summary>
Friend Const IDS_VBH_UICINC_START_GRT_END_POS As Integer = 18644
Friend Const IDS_VBH_UICINC_ILLEGAL_TEXT_IN_UNIT_LOAD As Integer = 18645
Friend Const IDS_VBH_UICINC_UNKNOWN_LOAD_EXPECT As Integer = 18646
Friend Const IDS_VBH_UICINC_NO_RAIL_LOAD As Integer = 18647
Friend Const IDS_VBH_UICINC_BUILD_COMMENT As Integer = 18648
Friend Const IDS_VBH_UICINC_BUILD_TITLE As Integer = 18649
Friend Const IDS_VBH_UICINC_INTR_SPRNG_RAIL As Integer = 18650
Friend Const IDS_VBH_UICINC_BEARINGS As Integer = 18651
Friend Const IDS_VBH_UICINC_SUPPORT_OFFSETS As Integer = 18652
Friend Const IDS_VBH_UICINC_FOUNDATIONS As Integer = 18653
Friend Const IDS_VBH_UICINC_PIERS As Integer = 18654
Friend Const IDS_VBH_UICINC_EXPANSION_JOINTS As Integer = 18655
Friend Const IDS_VBH_UICINC_FIXED_EMBANK As Integer = 18656
Friend Const IDS_VBH_UICINC_FIXED_RAIL_ENDS As Integer = 18657
Friend Const IDS_VBH_UICINC_FIXED_RAIL_LATERAL As Integer = 18658
Friend Const IDS_VBH_UICINC_FIXED_ROLLER As Integer = 18659
Friend Const IDS_VBH_UICINC_THICK_3D_BEAM_1DIV As Integer = 18660
Friend Const IDS_VBH_UICINC_PIER_THICK_3D_BEAM As Integer = 18661
Friend Const IDS_VBH_UICINC_EXPANSION_JOINT As Integer = 18662
Friend Const IDS_VBH_UICINC_EXPANSION_JOINT_ECC As Integer = 18663
Friend Const IDS_VBH_UICINC_INTERACTION_JOINT As Integer = 18664
Friend Const IDS_VBH_UICINC_BEARING_JOINT As Integer = 18665
Friend Const IDS_VBH_UICINC_BEARING_JOINT_ECC As Integer = 18666
Friend Const IDS_VBH_UICINC_BEAM_ORINT_LOCAL_COORD As Integer = 18667
Friend Const IDS_VBH_UICINC_OFFSET_PIER_LOCAL_COORD As Integer = 18668
Friend Const IDS_VBH_UICINC_RAIL_GEOM_PROP As Integer = 18669
Friend Const IDS_VBH_UICINC_RIDGID_SUPPORT_OFFSET As Integer = 18670
Friend Const IDS_VBH_UICINC_WEAK_BEAM As Integer = 18671
Friend Const IDS_VBH_UICINC_RAIL_MAT_PROP As Integer = 18672
Friend Const IDS_VBH_UICINC_EMBANK_EQUIV As Integer = 18673
Friend Const IDS_VBH_UICINC_SPAN_EQUIV As Integer = 18674
Friend Const IDS_VBH_UICINC_DEFINE_GEOM As Integer = 18675
Friend Const IDS_VBH_UICINC_DEFINE_LEFT_EMBANK As Integer = 18676
Friend Const IDS_VBH_UICINC_DEFINE_RIGHT_EMBANK As Integer = 18677
Friend Const IDS_VBH_UICINC_COLATE_INTER_SPRNG As Integer = 18678
Friend Const IDS_VBH_UICINC_DEFINE_TEMP_LC As Integer = 18679
Friend Const IDS_VBH_UICINC_DECK_TEMP_MAN_NL As Integer = 18680
Friend Const IDS_VBH_UICINC_DECK_RAIL_TEMP_MAN_NL As Integer = 18681
Friend Const IDS_VBH_UICINC_DECK_TEMP As Integer = 18682
Friend Const IDS_VBH_UICINC_RAIL_TEMP As Integer = 18683
Friend Const IDS_VBH_UICINC_DEFINE_LC_INTER_JOINTS As Integer = 18684
Friend Const IDS_VBH_UICINC_TRAIN_LOADS As Integer = 18685
Friend Const IDS_VBH_UICINC_SOLVER_FAILED_OUT As Integer = 18686
Friend Const IDS_VBH_UICINC_ERROR As Integer = 18687
Friend Const IDS_VBH_UICINC_APPLYING_LOADS As Integer = 18688
Friend Const IDS_VBH_UICINC_UNLOAD_INTER_SPRNG_CHANGE As Integer = 18689
Friend Const IDS_VBH_UICINC_INVAL_INTER_SPRNG As Integer = 18690
Friend Const IDS_VBH_UICINC_NO_SPRNG As Integer = 18691
Friend Const IDS_VBH_UICINC_INVAL_TEMP_MODEL As Integer = 18692
''' <summary>
''' LH_ABUT (18693) comes before LH_ABUT_BEAR (18694), but on the RH side the order flips.
''' RH_ABUT_BEAR (18697) and BEAR_SPAN (18698) come before RH_ABUT (18699), so the ABUT and
''' ABUT_BEAR forms keep no common offset between sides.
''' </summary>
Friend Const IDS_VBH_UICINC_LH_ABUT As Integer = 18693
Friend Const IDS_VBH_UICINC_LH_ABUT_BEAR As Integer = 18694
Friend Const IDS_VBH_UICINC_DEFINE_SPAN As Integer = 18696
Friend Const IDS_VBH_UICINC_RH_ABUT_BEAR As Integer = 18697
Friend Const IDS_VBH_UICINC_BEAR_SPAN As Integer = 18698
Friend Const IDS_VBH_UICINC_RH_ABUT As Integer = 18699
Friend Const IDS_VBH_UICINC_PIER_NUM As Integer = 18700
Friend Const IDS_VBH_UICINC_AND_EQUIVALENCE As Integer = 18701
Friend Const IDS_VBH_UICINC_UNLOAD_SPRING_WIDTH As Integer = 18702
Friend Const IDS_VBH_UICINC_LOAD_SPRING_WIDTH As Integer = 18703
Friend Const IDS_VBH_UICINC_UNIT_HRZ_PARAM_BEAM_LOAD As Integer = 18704
Friend Const IDS_VBH_UICINC_UNIT_VRT_PARAM_BEAM_LOAD As Integer = 18705
''' <summary>
''' EXISTS_FILE_BATCH, ADDED_FOR_BATCH and ERROR_ADD_BATCH take 18706 to 18708. The later batch
''' names, SEARCH_EXTENS_FILE_BATCH and ADDED_ONE_BATCH, are 19749 and 19750, so ADDED_FOR_BATCH and
''' ADDED_ONE_BATCH are far apart.
''' </summary>
Friend Const IDS_VBH_UICINC_EXISTS_FILE_BATCH As Integer = 18706
Friend Const IDS_VBH_UICINC_ADDED_FOR_BATCH As Integer = 18707
Friend Const IDS_VBH_UICINC_ERROR_ADD_BATCH As Integer = 18708
Friend Const IDS_VBH_UICINC_NO_MDL As Integer = 18709
Friend Const IDS_VBH_UICINC_INVAL_RAIL_MDL As Integer = 18710
Friend Const IDS_VBH_UICINC_NO_RAIL_XLS As Integer = 18711
''' <summary>
''' INSUFF_ENTERIES_BATCH (18713) follows a skip of 18712, and the file-name checks run to
''' BLANK_FILENAME at 18719. RAIL_JOINT at 18728 comes after eight skipped numbers, 18720 to 18727.
''' </summary>
Friend Const IDS_VBH_UICINC_INSUFF_ENTERIES_BATCH As Integer = 18713
Friend Const IDS_VBH_UICINC_BAD_FILE_EXT As Integer = 18714
Friend Const IDS_VBH_UICINC_EXIST_DIR As Integer = 18715
Friend Const IDS_VBH_UICINC_NO_DIR_NEEDED As Integer = 18716
Friend Const IDS_VBH_UICINC_FILENAME_NOT_FOUND As Integer = 18717
Friend Const IDS_VBH_UICINC_INVAL_FILENAME As Integer = 18718
Friend Const IDS_VBH_UICINC_BLANK_FILENAME As Integer = 18719
Friend Const IDS_VBH_UICINC_RAIL_JOINT As Integer = 18728
''' <summary>
''' PRESTR_TENDON (18729) follows RAIL_JOINT directly, while PRESTR_SOLID is 18828, 99 higher.
''' SLBDES_RC_SLB_WALL_DES and IMDPLS_OUTPUT_CTRL take 18829 and 18830. 18831 is skipped before the
''' GRIL names at 18832 to 18834.
''' </summary>
Friend Const IDS_TFM_PRESTR_TENDON As Integer = 18729
Friend Const IDS_TFM_PRESTR_SOLID As Integer = 18828
Friend Const IDS_TFM_SLBDES_RC_SLB_WALL_DES As Integer = 18829
Friend Const IDS_TFM_IMDPLS_OUTPUT_CTRL As Integer = 18830
Friend Const IDS_TFMBITMAP_GRIL_CURVE As Integer = 18832
Friend Const IDS_TFMBITMAP_GRIL_SKEW As Integer = 18833
Friend Const IDS_TFMBITMAP_GRIL_ORTHO As Integer = 18834
''' <summary>
''' ATLMAIN_SA (19145) and ATLMAIN_EURO (19498) share only the stem with the ATLMAIN names from
''' 17440 to 17524. Their values sit among unrelated names, so the ATLMAIN stem does not mark a
''' numeric range.
''' </summary>
Friend Const IDS_TFM_ATLMAIN_SA As Integer = 19145

''' <summary>
''' ISO_ELAS (19183), COMPOUND_WRN (19488), EURO (19498) and MUST_BE_GT (19499) come from four
''' different stems and are ordered here only by value. The number after one of them is no guide to
''' the next number in its own group.
''' </summary>
Friend Const IDS_VBH_BEMSHL_ISO_ELAS As Integer = 19183
Friend Const IDS_TFM_MVLOAD_COMPOUND_WRN As Integer = 19488
Friend Const IDS_TFM_ATLMAIN_EURO As Integer = 19498
Friend Const IDS_VBUTILS_MUST_BE_GT As Integer = 19499
''' <summary>
''' ARC_COLLINEAR, STRAIGHT_COLLINEAR, INC_ANGLE, COPLANAR and LENGTH extend ATLCAR at 19501 to
''' 19505. INC_ANGLE here (19503) and INC_ANG later (19593) are two identifiers that differ by two
''' letters and hold values 90 apart.
''' </summary>
Friend Const IDS_TFM_ATLCAR_ARC_COLLINEAR As Integer = 19501
Friend Const IDS_TFM_ATLCAR_STRAIGHT_COLLINEAR As Integer = 19502
Friend Const IDS_TFM_ATLCAR_INC_ANGLE As Integer = 19503
Friend Const IDS_TFM_ATLCAR_COPLANAR As Integer = 19504
Friend Const IDS_TFM_ATLCAR_LENGTH As Integer = 19505
''' <summary>
''' The TFM_UICINC warnings ZEROTRAINLOAD_WARN and HORIZVERTLOAD_WARN take 19506 and 19507, and
''' VBH_FNCSUB_TAB_FAIL follows at 19508.
''' </summary>
Friend Const IDS_TFM_UICINC_ZEROTRAINLOAD_WARN As Integer = 19506
Friend Const IDS_TFM_UICINC_HORIZVERTLOAD_WARN As Integer = 19507
Friend Const IDS_VBH_FNCSUB_TAB_FAIL As Integer = 19508
Friend Const IDS_TFM_IMDCOC_PROC_ALL As Integer = 19543
Friend Const IDS_TFM_IMDCOC_PROC_BOTH_ENDS As Integer = 19544
''' <summary>
''' ATTRLOAD_BEFORE (19545) is followed by a skip of 19546 and 19547, then three ATTR_..._BEFORE
''' names at 19548 to 19550. These combine POINT or ANO_POINT with CUR_LCASE or ANO_LCASE, and each
''' combination is its own constant rather than something built from parts.
''' </summary>
Friend Const IDS_TFM_MVLOAD_ATTRLOAD_BEFORE As Integer = 19545
Friend Const IDS_TFM_MVLOAD_ATTR_POINT_CUR_LCASE_BEFORE As Integer = 19548
Friend Const IDS_TFM_MVLOAD_ATTR_POINT_ANO_LCASE_BEFORE As Integer = 19549
Friend Const IDS_TFM_MVLOAD_ATTR_ANO_POINT_CUR_LCASE_BEFORE As Integer = 19550
''' <summary>
''' ATL_INF_DEFN, ATL_INF_ASSIGN and ATL_INF_NONE take 19590 to 19592. ATLCAR_INC_ANG takes 19593
''' between them and ATL_INF_DIR (19594), so the ATL_INF names here are not one unbroken block.
''' </summary>
Friend Const IDS_TFM_ATL_INF_DEFN As Integer = 19590
Friend Const IDS_TFM_ATL_INF_ASSIGN As Integer = 19591
Friend Const IDS_TFM_ATL_INF_NONE As Integer = 19592
Friend Const IDS_TFM_ATLCAR_INC_ANG As Integer = 19593
Friend Const IDS_TFM_ATL_INF_DIR As Integer = 19594
''' <summary>
''' VBS_UICSOL runs from 19650 to 19657 without a skip. Its UNEQUAL_HORIZ_VERT_TRAIN_LOAD (19655)
''' and TRACK_HORIZ_VERT_LOAD_DIFF (19656) look like TFM_UICINC_HORIZVERTLOAD_WARN (19507), but each
''' has its own value.
''' </summary>
Friend Const IDS_VBS_UICSOL_MODEL_NOT_VALID As Integer = 19650
Friend Const IDS_VBS_UICSOL_PREP_ANAL_DATA As Integer = 19651
Friend Const IDS_VBS_UICSOL_ADJUST_MODEL As Integer = 19652
Friend Const IDS_VBS_UICSOL_CHECK_JOINT_MAT_PROPS As Integer = 19653
Friend Const IDS_VBS_UICSOL_BUILD_RAIL_SPRING_DB_UNLOAD As Integer = 19654
Friend Const IDS_VBS_UICSOL_UNEQUAL_HORIZ_VERT_TRAIN_LOAD As Integer = 19655
Friend Const IDS_VBS_UICSOL_TRACK_HORIZ_VERT_LOAD_DIFF As Integer = 19656
Friend Const IDS_VBS_UICSOL_PROCESS_LOAD_TRACK As Integer = 19657
''' <summary>
''' PATCH_VEHICLE_LOADS_VLO and POINT_VEHICLE_LOADS_VLO take 19658 and 19659.
''' COMPOUND_VEHICLE_LOADS_VLO is 19753, so the three _VLO names are declared far apart although
''' they share a suffix.
''' </summary>
Friend Const IDS_PATCH_VEHICLE_LOADS_VLO As Integer = 19658
Friend Const IDS_POINT_VEHICLE_LOADS_VLO As Integer = 19659
''' <summary>
''' From UICBLD_PARAM_RELOAD at 19660, the values run one by one through UICBLD, UICPST, TFM_UICINC
''' and UICPST again up to 19754. The exception is 19703, which belongs to GENERIC_XLSX_FILT,
''' declared earlier beside the other GENERIC names.
''' </summary>
Friend Const IDS_TFM_UICBLD_PARAM_RELOAD As Integer = 19660
Friend Const IDS_TFM_UICBLD_BATCH_WAIT As Integer = 19661
Friend Const IDS_TFM_UICBLD_BATCH_RELOAD As Integer = 19662
Friend Const IDS_TFM_UICPST_EXCEL_EXISTS As Integer = 19663
Friend Const IDS_TFM_UICPST_EXCEL_ENVELOPES As Integer = 19664
Friend Const IDS_TFM_UICPST_EXCEL_DIFFNAME As Integer = 19665
Friend Const IDS_TFM_UICPST_DECK_WSHEET_FAIL As Integer = 19666
''' <summary>
''' GEOMBASENAME (19667) and MATBASENAME (19668) open a TFM_UICINC run that ends at
''' RES_FILE_NOT_EXIST (19682). Its track-load and position checks, 19669 to 19681, are separate
''' constants from the VBH_UICINC checks with similar wording at 18639 to 18644.
''' </summary>
Friend Const IDS_TFM_UICINC_GEOMBASENAME As Integer = 19667
Friend Const IDS_TFM_UICINC_MATBASENAME As Integer = 19668
Friend Const IDS_TFM_UICINC_TRK_LOAD_INCONSISTENT As Integer = 19669
Friend Const IDS_TFM_UICINC_NUM_TRK_LOAD_LOCATE_GT_0 As Integer = 19670
Friend Const IDS_TFM_UICINC_ILLEGAL_PARAM_START_POS As Integer = 19671
Friend Const IDS_TFM_UICINC_ILLEGAL_PARAM_END_POS As Integer = 19672
Friend Const IDS_TFM_UICINC_START_POS_NOT_IN_RAIL As Integer = 19673
Friend Const IDS_TFM_UICINC_ILLEGAL_LOAD_START_LOC As Integer = 19674
Friend Const IDS_TFM_UICINC_LOC_LAST_ANAL_NOT_IN_RAIL As Integer = 19675
Friend Const IDS_TFM_UICINC_ILLEGAL_LOC_LAST_ANAL As Integer = 19676
Friend Const IDS_TFM_UICINC_LIMITS_PARAMLOAD_INVALID As Integer = 19677
Friend Const IDS_TFM_UICINC_LOC_INC_NOT_MATCH As Integer = 19678
Friend Const IDS_TFM_UICINC_BOTH_TRAIN_STATIONARY As Integer = 19679
Friend Const IDS_TFM_UICINC_RAIL_LOAD_NOT_IN_RAIL As Integer = 19680
Friend Const IDS_TFM_UICINC_NO_TRK_EXCEL_NOT_SAME_MDL As Integer = 19681
Friend Const IDS_TFM_UICINC_RES_FILE_NOT_EXIST As Integer = 19682
''' <summary>
''' The three ENV..TITLE names (19683 to 19685) are followed by nine names ending in SHEETNME at
''' 19686 to 19694, three ENV ones first and then six SUM ones. A tenth SHEETNME name,
''' NODE_RAIL_STRESS_SHEETNME, is 19744.
''' </summary>
Friend Const IDS_TFM_UICPST_ENVTEMPONLYTITLE As Integer = 19683
Friend Const IDS_TFM_UICPST_ENVTEMPTRAINTITLE As Integer = 19684
Friend Const IDS_TFM_UICPST_ENVALLCONFIGTITLE As Integer = 19685
Friend Const IDS_TFM_UICPST_ENVRAILSHEETNME As Integer = 19686
Friend Const IDS_TFM_UICPST_ENVDECKSHEETNME As Integer = 19687
Friend Const IDS_TFM_UICPST_ENVSELECTIONSHEETNME As Integer = 19688
Friend Const IDS_TFM_UICPST_SUMRAILBEDSHEETNME As Integer = 19689
Friend Const IDS_TFM_UICPST_SUMDECKLONGGAPSHLOADSHEETNME As Integer = 19690
Friend Const IDS_TFM_UICPST_SUMDECKLONGGAPSVLOADSHEETNME As Integer = 19691
Friend Const IDS_TFM_UICPST_SUMDECKVERTGAPSSHEETNME As Integer = 19692
Friend Const IDS_TFM_UICPST_SUMLONGREACTIONSSHEETNME As Integer = 19693
Friend Const IDS_TFM_UICPST_SUMRAILSTRESSESSHEETNME As Integer = 19694
Friend Const IDS_TFM_UICPST_MODEL_UNITS As Integer = 19695
Friend Const IDS_TFM_UICPST_VALUE As Integer = 19696
''' <summary>
''' REL_DISP_RAILBED and its _DECKS and _TRACK forms take 19697 to 19699. TRACK (19704) and DECK
''' (19705) follow the number held by GENERIC_XLSX_FILT. The LONG_DISP through BENDING_MOMENT names
''' then run without a skip to 19715.
''' </summary>
Friend Const IDS_TFM_UICPST_REL_DISP_RAILBED As Integer = 19697
Friend Const IDS_TFM_UICPST_REL_DISP_RAILBED_DECKS As Integer = 19698
Friend Const IDS_TFM_UICPST_REL_DISP_RAILBED_TRACK As Integer = 19699
Friend Const IDS_TFM_UICPST_RAIL_STRESS As Integer = 19700
Friend Const IDS_TFM_UICPST_ABUT_PIER As Integer = 19701
Friend Const IDS_TFM_UICPST_GENERATING_EXCEL_ENV As Integer = 19702
Friend Const IDS_TFM_UICPST_TRACK As Integer = 19704
Friend Const IDS_TFM_UICPST_DECK As Integer = 19705
Friend Const IDS_TFM_UICPST_LONG_DISP_TRACK_DECK As Integer = 19706
Friend Const IDS_TFM_UICPST_LONG_RELDISP_RAILBED_TRACK_DECK As Integer = 19707
''' <summary>
''' AXIAL_STRESS_RAILTRACK (19708) and AXIAL_STRESS_RAILTRACKS (19709) differ only by a final S. The
''' language treats them as two constants with adjacent values, so typing one for the other compiles
''' without error.
''' </summary>
Friend Const IDS_TFM_UICPST_AXIAL_STRESS_RAILTRACK As Integer = 19708
Friend Const IDS_TFM_UICPST_AXIAL_STRESS_RAILTRACKS As Integer = 19709
Friend Const IDS_TFM_UICPST_LONG_DISP_DECK As Integer = 19710
Friend Const IDS_TFM_UICPST_VERT_DISP_DECK As Integer = 19711
Friend Const IDS_TFM_UICPST_ROT_DISP_DECK As Integer = 19712
Friend Const IDS_TFM_UICPST_AXIAL_FORCE_DECK As Integer = 19713
Friend Const IDS_TFM_UICPST_SHEAR_FORCE_DECK As Integer = 19714
Friend Const IDS_TFM_UICPST_BENDING_MOMENT_DECK As Integer = 19715
Friend Const IDS_TFM_UICPST_ENVELOPE_COMPLETED As Integer = 19716
Friend Const IDS_TFM_UICPST_CREATING_CHARTS_FOR_ENVELOPE As Integer = 19717
''' <summary>
''' The six CHECK_ names from 19718 to 19723 run RAILBED, DECK_HORIZ, DECK_VERT, VERT_REL_DISP_DECK,
''' LONG_REACTION, AXIAL_RAIL_STRESS. A seventh, CHECK_NODE_AXIAL_RAIL_STRESS, is 19745.
''' </summary>
Friend Const IDS_TFM_UICPST_CHECK_LONG_REL_DISP_RAILBED As Integer = 19718
Friend Const IDS_TFM_UICPST_CHECK_LONG_REL_DISP_DECK_HORIZ As Integer = 19719
Friend Const IDS_TFM_UICPST_CHECK_LONG_REL_DISP_DECK_VERT As Integer = 19720
Friend Const IDS_TFM_UICPST_CHECK_VERT_REL_DISP_DECK As Integer = 19721
Friend Const IDS_TFM_UICPST_CHECK_LONG_REACTION As Integer = 19722
Friend Const IDS_TFM_UICPST_CHECK_AXIAL_RAIL_STRESS As Integer = 19723
Friend Const IDS_TFM_UICPST_ANALYSIS_ID As Integer = 19724
Friend Const IDS_TFM_UICPST_RESULTS_FILENAME As Integer = 19725
Friend Const IDS_TFM_UICPST_LOADING_TYPE As Integer = 19726
Friend Const IDS_TFM_UICPST_DIST_LEFT_TO_START_POS_LOAD As Integer = 19727
Friend Const IDS_TFM_UICPST_DIST_LEFT_TO_FINISH_POS_LOAD As Integer = 19728
''' <summary>
''' The peak names come in groups of three, two, one and two for displacement and reaction (19729 to
''' 19736), then two trios for rail stress. The tension trio is 19737 to 19739 and the compression
''' trio 19740 to 19742, so a COMP name is its TENS name plus 3.
''' </summary>
Friend Const IDS_TFM_UICPST_PEAK_REL_LONG_DISP_RAILBED As Integer = 19729
Friend Const IDS_TFM_UICPST_TRACK_NO_WITH_PEAK_DISP As Integer = 19730
Friend Const IDS_TFM_UICPST_DIST_LEFT_STRUCT_TO_PEAK_DISP As Integer = 19731
Friend Const IDS_TFM_UICPST_PEAK_REL_LONG_DISP_END_DECKS As Integer = 19732
Friend Const IDS_TFM_UICPST_PIER_NO_DECKS_PEAK_DISP As Integer = 19733
Friend Const IDS_TFM_UICPST_PEAK_REL_VERT_DISP_END_DECKS As Integer = 19734
Friend Const IDS_TFM_UICPST_PEAK_LONG_REACTION As Integer = 19735
Friend Const IDS_TFM_UICPST_ABUT_PIER_NO_PEAK_REACTION As Integer = 19736
Friend Const IDS_TFM_UICPST_PEAK_TENS_AXIAL_RAIL_STRESS As Integer = 19737
Friend Const IDS_TFM_UICPST_TRACK_NO_PEAK_TENS_STRESS As Integer = 19738
Friend Const IDS_TFM_UICPST_DIST_LEFT_STRUCT_PEAK_TENS_STRESS As Integer = 19739
Friend Const IDS_TFM_UICPST_PEAK_COMP_AXIAL_RAIL_STRESS As Integer = 19740
Friend Const IDS_TFM_UICPST_TRACK_NO_PEAK_COMP_STRESS As Integer = 19741
Friend Const IDS_TFM_UICPST_DIST_LEFT_STRUCT_PEAK_COMP_STRESS As Integer = 19742
''' <summary>
''' TEMP_ONLY (19743), NODE_RAIL_STRESS_SHEETNME (19744), CHECK_NODE_AXIAL_RAIL_STRESS (19745) and
''' AXIAL_STRESS_TRACK_NODE (19746) follow the peak names. CREATE_WORKSHEETS and
''' FINISHED_POSTPROCESS close this TFM_UICPST run at 19747 and 19748.
''' </summary>
Friend Const IDS_TFM_UICPST_TEMP_ONLY As Integer = 19743
Friend Const IDS_TFM_UICPST_NODE_RAIL_STRESS_SHEETNME As Integer = 19744
Friend Const IDS_TFM_UICPST_CHECK_NODE_AXIAL_RAIL_STRESS As Integer = 19745
Friend Const IDS_TFM_UICPST_AXIAL_STRESS_TRACK_NODE As Integer = 19746
Friend Const IDS_TFM_UICPST_CREATE_WORKSHEETS As Integer = 19747
Friend Const IDS_TFM_UICPST_FINISHED_POSTPROCESS As Integer = 19748
''' <summary>
''' The four VBH_UICINC names at 19749 to 19752 extend the block that ended at RAIL_JOINT (18728),
''' with TRAIN_POS and TRAIN_POS_TITLE adjacent. VBH_UICPST_ECHO_RAILNODE_WSHEET_CREATE at 19754 is
''' the one name with the VBH_UICPST stem.
''' </summary>
Friend Const IDS_VBH_UICINC_SEARCH_EXTENS_FILE_BATCH As Integer = 19749
Friend Const IDS_VBH_UICINC_ADDED_ONE_BATCH As Integer = 19750
Friend Const IDS_VBH_UICINC_TRAIN_POS As Integer = 19751
Friend Const IDS_VBH_UICINC_TRAIN_POS_TITLE As Integer = 19752
Friend Const IDS_COMPOUND_VEHICLE_LOADS_VLO As Integer = 19753
Friend Const IDS_VBH_UICPST_ECHO_RAILNODE_WSHEET_CREATE As Integer = 19754

''' <summary>
''' FORCE_MOMENT holds 17156, below both LIB_CREATE (17265) and the VBH_FNCSUB names at 17401 to
''' 17404. Like the names after it, it has no group stem between IDS_ and its suffix.
''' </summary>
Friend Const IDS_FORCE_MOMENT As Integer = 17156

' these are res ids from tfm.rc
Friend Const IDS_REMOVE_WARN_VIS_NO_MESH As Integer = 19148
''' <summary>
''' CSV_FILTERNAME through MATLIB_CAPTION take 19149 to 19156, after REMOVE_WARN_VIS_NO_MESH at
''' 19148. By value they lie between ATLMAIN_SA (19145) and VBH_BEMSHL_ISO_ELAS (19183).
''' </summary>
Friend Const IDS_CSV_FILTERNAME As Integer = 19149
Friend Const IDS_EDIT_ATTRIBUTE As Integer = 19150
Friend Const IDS_EDIT_DEFINITION As Integer = 19151
''' <summary>
''' COMLIB_FILE_INVALID_FORMAT and MATERIAL_FILE_INVALID_FORMAT (19152, 19153) spell INVALID_FORMAT
''' in full. The shorter INVAL_FRMT under VBH_FNCSUB (18194) is a different constant.
''' </summary>
Friend Const IDS_COMLIB_FILE_INVALID_FORMAT As Integer = 19152
Friend Const IDS_MATERIAL_FILE_INVALID_FORMAT As Integer = 19153
Friend Const IDS_MATERIAL_ATTR_EXIST_MSG As Integer = 19154
Friend Const IDS_COMLIB_CAPTION As Integer = 19155
Friend Const IDS_MATLIB_CAPTION As Integer = 19156

''' <summary>
''' LIBRARY_MISMATCH holds 19779, above the run that ends at 19754 and below LIBLOC_INV_EXT at
''' 19800.
''' </summary>
Friend Const IDS_LIBRARY_MISMATCH As Integer = 19779

''' <summary>
''' TFM_BEMSHL_ERR_NORES (19889) and VBH_BEMSHL_NLC (19890) are adjacent but have different stems.
''' VBH_BEMSHL_SELECTED follows at 19902.
''' </summary>
Friend Const IDS_TFM_BEMSHL_ERR_NORES As Integer = 19889
Friend Const IDS_VBH_BEMSHL_NLC As Integer = 19890
Friend Const IDS_VBH_BEMSHL_SELECTED As Integer = 19902
''' <summary>
''' SLICE_Z_IN_SCREEN_Z holds 20045, the largest value declared in this module. It is still far
''' below the Integer maximum of 2,147,483,647, so no value here comes near overflowing its declared
''' type.
''' </summary>
Friend Const IDS_VBH_BEMSHL_SLICE_Z_IN_SCREEN_Z As Integer = 20045

#End Region

End Module

End Namespace
