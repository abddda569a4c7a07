' Writes the wide layout rows of Form30. insert_record800 adds one row filling taa01 to taa800
' from its 800 arguments, and update_record2 rewrites taa01 to taa776 of the rows whose serial
' matches t0. Both build the column names and the @t placeholders in one loop over a single array,
' so the k-th argument always lands in the k-th taa column. Both send every value as a String
' parameter, with Nothing turned into an empty string. Each call stores a new connection from CSUD
' on the form's oCmd, runs one statement through a second command on that connection, and closes
' it in Finally. Failures show a message; only insert_record800 also reports them to its caller,
' by returning False.
Imports System.Data.SqlClient

Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one voucher layout row of 800 values, as the import screen (Form57) writes
    ''' drarador014. Gives True once the row is written; a failure is shown and gives False.
    ''' </summary>
    Function insert_record800(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                        ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String,
                        ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String,
                        ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String,
                        ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String,
                        ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String,
                        ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String,
                        ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String,
                        ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String,
                        ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String,
                        ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String,
                        ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String,
                        ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String,
                        ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String,
                        ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String,
                        ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String,
                        ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String,
                        ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String,
                        ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String,
                        ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String,
                        ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String,
                        ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String,
                        ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String,
                        ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String,
                        ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String,
                        ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String,
                        ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String,
                        ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String,
                        ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String,
                        ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String,
                        ByVal t180 As String, ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String,
                        ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String, ByVal t191 As String,
                        ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String,
                        ByVal t198 As String, ByVal t199 As String, ByVal t200 As String, ByVal t201 As String, ByVal t202 As String, ByVal t203 As String,
                        ByVal t204 As String, ByVal t205 As String, ByVal t206 As String, ByVal t207 As String, ByVal t208 As String, ByVal t209 As String,
                        ByVal t210 As String, ByVal t211 As String, ByVal t212 As String, ByVal t213 As String, ByVal t214 As String, ByVal t215 As String,
                        ByVal t216 As String, ByVal t217 As String, ByVal t218 As String, ByVal t219 As String, ByVal t220 As String, ByVal t221 As String,
                        ByVal t222 As String, ByVal t223 As String, ByVal t224 As String, ByVal t225 As String, ByVal t226 As String, ByVal t227 As String,
                        ByVal t228 As String, ByVal t229 As String, ByVal t230 As String, ByVal t231 As String, ByVal t232 As String, ByVal t233 As String,
                        ByVal t234 As String, ByVal t235 As String, ByVal t236 As String, ByVal t237 As String, ByVal t238 As String, ByVal t239 As String,
                        ByVal t240 As String, ByVal t241 As String, ByVal t242 As String, ByVal t243 As String, ByVal t244 As String, ByVal t245 As String,
                        ByVal t246 As String, ByVal t247 As String, ByVal t248 As String, ByVal t249 As String, ByVal t250 As String, ByVal t251 As String,
                        ByVal t252 As String, ByVal t253 As String, ByVal t254 As String, ByVal t255 As String, ByVal t256 As String, ByVal t257 As String,
                        ByVal t258 As String, ByVal t259 As String, ByVal t260 As String, ByVal t261 As String, ByVal t262 As String, ByVal t263 As String,
                        ByVal t264 As String, ByVal t265 As String, ByVal t266 As String, ByVal t267 As String, ByVal t268 As String, ByVal t269 As String,
                        ByVal t270 As String, ByVal t271 As String, ByVal t272 As String, ByVal t273 As String, ByVal t274 As String, ByVal t275 As String,
                        ByVal t276 As String, ByVal t277 As String, ByVal t278 As String, ByVal t279 As String, ByVal t280 As String, ByVal t281 As String,
                        ByVal t282 As String, ByVal t283 As String, ByVal t284 As String, ByVal t285 As String, ByVal t286 As String, ByVal t287 As String,
                        ByVal t288 As String, ByVal t289 As String, ByVal t290 As String, ByVal t291 As String, ByVal t292 As String, ByVal t293 As String,
                        ByVal t294 As String, ByVal t295 As String, ByVal t296 As String, ByVal t297 As String, ByVal t298 As String, ByVal t299 As String,
                        ByVal t300 As String, ByVal t301 As String, ByVal t302 As String, ByVal t303 As String, ByVal t304 As String, ByVal t305 As String,
                        ByVal t306 As String, ByVal t307 As String, ByVal t308 As String, ByVal t309 As String, ByVal t310 As String, ByVal t311 As String,
                        ByVal t312 As String, ByVal t313 As String, ByVal t314 As String, ByVal t315 As String, ByVal t316 As String, ByVal t317 As String,
                        ByVal t318 As String, ByVal t319 As String, ByVal t320 As String, ByVal t321 As String, ByVal t322 As String, ByVal t323 As String,
                        ByVal t324 As String, ByVal t325 As String, ByVal t326 As String, ByVal t327 As String, ByVal t328 As String, ByVal t329 As String,
                        ByVal t330 As String, ByVal t331 As String, ByVal t332 As String, ByVal t333 As String, ByVal t334 As String, ByVal t335 As String,
                        ByVal t336 As String, ByVal t337 As String, ByVal t338 As String, ByVal t339 As String, ByVal t340 As String, ByVal t341 As String,
                        ByVal t342 As String, ByVal t343 As String, ByVal t344 As String, ByVal t345 As String, ByVal t346 As String, ByVal t347 As String,
                        ByVal t348 As String, ByVal t349 As String, ByVal t350 As String, ByVal t351 As String, ByVal t352 As String, ByVal t353 As String,
                        ByVal t354 As String, ByVal t355 As String, ByVal t356 As String, ByVal t357 As String, ByVal t358 As String, ByVal t359 As String,
                        ByVal t360 As String, ByVal t361 As String, ByVal t362 As String, ByVal t363 As String, ByVal t364 As String, ByVal t365 As String,
                        ByVal t366 As String, ByVal t367 As String, ByVal t368 As String, ByVal t369 As String, ByVal t370 As String, ByVal t371 As String,
                        ByVal t372 As String, ByVal t373 As String, ByVal t374 As String, ByVal t375 As String, ByVal t376 As String, ByVal t377 As String,
                        ByVal t378 As String, ByVal t379 As String, ByVal t380 As String, ByVal t381 As String, ByVal t382 As String, ByVal t383 As String,
                        ByVal t384 As String, ByVal t385 As String, ByVal t386 As String, ByVal t387 As String, ByVal t388 As String, ByVal t389 As String,
                        ByVal t390 As String, ByVal t391 As String, ByVal t392 As String, ByVal t393 As String, ByVal t394 As String, ByVal t395 As String,
                        ByVal t396 As String, ByVal t397 As String, ByVal t398 As String, ByVal t399 As String, ByVal t400 As String, ByVal t401 As String,
                        ByVal t402 As String, ByVal t403 As String, ByVal t404 As String, ByVal t405 As String, ByVal t406 As String, ByVal t407 As String,
                        ByVal t408 As String, ByVal t409 As String, ByVal t410 As String, ByVal t411 As String, ByVal t412 As String, ByVal t413 As String,
                        ByVal t414 As String, ByVal t415 As String, ByVal t416 As String, ByVal t417 As String, ByVal t418 As String, ByVal t419 As String,
                        ByVal t420 As String, ByVal t421 As String, ByVal t422 As String, ByVal t423 As String, ByVal t424 As String, ByVal t425 As String,
                        ByVal t426 As String, ByVal t427 As String, ByVal t428 As String, ByVal t429 As String, ByVal t430 As String, ByVal t431 As String,
                        ByVal t432 As String, ByVal t433 As String, ByVal t434 As String, ByVal t435 As String, ByVal t436 As String, ByVal t437 As String,
                        ByVal t438 As String, ByVal t439 As String, ByVal t440 As String, ByVal t441 As String, ByVal t442 As String, ByVal t443 As String,
                        ByVal t444 As String, ByVal t445 As String, ByVal t446 As String, ByVal t447 As String, ByVal t448 As String, ByVal t449 As String,
                        ByVal t450 As String, ByVal t451 As String, ByVal t452 As String, ByVal t453 As String, ByVal t454 As String, ByVal t455 As String,
                        ByVal t456 As String, ByVal t457 As String, ByVal t458 As String, ByVal t459 As String, ByVal t460 As String, ByVal t461 As String,
                        ByVal t462 As String, ByVal t463 As String, ByVal t464 As String, ByVal t465 As String, ByVal t466 As String, ByVal t467 As String,
                        ByVal t468 As String, ByVal t469 As String, ByVal t470 As String, ByVal t471 As String, ByVal t472 As String, ByVal t473 As String,
                        ByVal t474 As String, ByVal t475 As String, ByVal t476 As String, ByVal t477 As String, ByVal t478 As String, ByVal t479 As String,
                        ByVal t480 As String, ByVal t481 As String, ByVal t482 As String, ByVal t483 As String, ByVal t484 As String, ByVal t485 As String,
                        ByVal t486 As String, ByVal t487 As String, ByVal t488 As String, ByVal t489 As String, ByVal t490 As String, ByVal t491 As String,
                        ByVal t492 As String, ByVal t493 As String, ByVal t494 As String, ByVal t495 As String, ByVal t496 As String, ByVal t497 As String,
                        ByVal t498 As String, ByVal t499 As String, ByVal t500 As String, ByVal t501 As String, ByVal t502 As String, ByVal t503 As String,
                        ByVal t504 As String, ByVal t505 As String, ByVal t506 As String, ByVal t507 As String, ByVal t508 As String, ByVal t509 As String,
                        ByVal t510 As String, ByVal t511 As String, ByVal t512 As String, ByVal t513 As String, ByVal t514 As String, ByVal t515 As String,
                        ByVal t516 As String, ByVal t517 As String, ByVal t518 As String, ByVal t519 As String, ByVal t520 As String, ByVal t521 As String,
                        ByVal t522 As String, ByVal t523 As String, ByVal t524 As String, ByVal t525 As String, ByVal t526 As String, ByVal t527 As String,
                        ByVal t528 As String, ByVal t529 As String, ByVal t530 As String, ByVal t531 As String, ByVal t532 As String, ByVal t533 As String,
                        ByVal t534 As String, ByVal t535 As String, ByVal t536 As String, ByVal t537 As String, ByVal t538 As String, ByVal t539 As String,
                        ByVal t540 As String, ByVal t541 As String, ByVal t542 As String, ByVal t543 As String, ByVal t544 As String, ByVal t545 As String,
                        ByVal t546 As String, ByVal t547 As String, ByVal t548 As String, ByVal t549 As String, ByVal t550 As String, ByVal t551 As String,
                        ByVal t552 As String, ByVal t553 As String, ByVal t554 As String, ByVal t555 As String, ByVal t556 As String, ByVal t557 As String,
                        ByVal t558 As String, ByVal t559 As String, ByVal t560 As String, ByVal t561 As String, ByVal t562 As String, ByVal t563 As String,
                        ByVal t564 As String, ByVal t565 As String, ByVal t566 As String, ByVal t567 As String, ByVal t568 As String, ByVal t569 As String,
                        ByVal t570 As String, ByVal t571 As String, ByVal t572 As String, ByVal t573 As String, ByVal t574 As String, ByVal t575 As String,
                        ByVal t576 As String, ByVal t577 As String, ByVal t578 As String, ByVal t579 As String, ByVal t580 As String, ByVal t581 As String,
                        ByVal t582 As String, ByVal t583 As String, ByVal t584 As String, ByVal t585 As String, ByVal t586 As String, ByVal t587 As String,
                        ByVal t588 As String, ByVal t589 As String, ByVal t590 As String, ByVal t591 As String, ByVal t592 As String, ByVal t593 As String,
                        ByVal t594 As String, ByVal t595 As String, ByVal t596 As String, ByVal t597 As String, ByVal t598 As String, ByVal t599 As String,
                        ByVal t600 As String, ByVal t601 As String, ByVal t602 As String, ByVal t603 As String, ByVal t604 As String, ByVal t605 As String,
                        ByVal t606 As String, ByVal t607 As String, ByVal t608 As String, ByVal t609 As String, ByVal t610 As String, ByVal t611 As String,
                        ByVal t612 As String, ByVal t613 As String, ByVal t614 As String, ByVal t615 As String, ByVal t616 As String, ByVal t617 As String,
                        ByVal t618 As String, ByVal t619 As String, ByVal t620 As String, ByVal t621 As String, ByVal t622 As String, ByVal t623 As String,
                        ByVal t624 As String, ByVal t625 As String, ByVal t626 As String, ByVal t627 As String, ByVal t628 As String, ByVal t629 As String,
                        ByVal t630 As String, ByVal t631 As String, ByVal t632 As String, ByVal t633 As String, ByVal t634 As String, ByVal t635 As String,
                        ByVal t636 As String, ByVal t637 As String, ByVal t638 As String, ByVal t639 As String, ByVal t640 As String, ByVal t641 As String,
                        ByVal t642 As String, ByVal t643 As String, ByVal t644 As String, ByVal t645 As String, ByVal t646 As String, ByVal t647 As String,
                        ByVal t648 As String, ByVal t649 As String, ByVal t650 As String, ByVal t651 As String, ByVal t652 As String, ByVal t653 As String,
                        ByVal t654 As String, ByVal t655 As String, ByVal t656 As String, ByVal t657 As String, ByVal t658 As String, ByVal t659 As String,
                        ByVal t660 As String, ByVal t661 As String, ByVal t662 As String, ByVal t663 As String, ByVal t664 As String, ByVal t665 As String,
                        ByVal t666 As String, ByVal t667 As String, ByVal t668 As String, ByVal t669 As String, ByVal t670 As String, ByVal t671 As String,
                        ByVal t672 As String, ByVal t673 As String, ByVal t674 As String, ByVal t675 As String, ByVal t676 As String, ByVal t677 As String,
                        ByVal t678 As String, ByVal t679 As String, ByVal t680 As String, ByVal t681 As String, ByVal t682 As String, ByVal t683 As String,
                        ByVal t684 As String, ByVal t685 As String, ByVal t686 As String, ByVal t687 As String, ByVal t688 As String, ByVal t689 As String,
                        ByVal t690 As String, ByVal t691 As String, ByVal t692 As String, ByVal t693 As String, ByVal t694 As String, ByVal t695 As String,
                        ByVal t696 As String, ByVal t697 As String, ByVal t698 As String, ByVal t699 As String, ByVal t700 As String, ByVal t701 As String,
                        ByVal t702 As String, ByVal t703 As String, ByVal t704 As String, ByVal t705 As String, ByVal t706 As String, ByVal t707 As String,
                        ByVal t708 As String, ByVal t709 As String, ByVal t710 As String, ByVal t711 As String, ByVal t712 As String, ByVal t713 As String,
                        ByVal t714 As String, ByVal t715 As String, ByVal t716 As String, ByVal t717 As String, ByVal t718 As String, ByVal t719 As String,
                        ByVal t720 As String, ByVal t721 As String, ByVal t722 As String, ByVal t723 As String, ByVal t724 As String, ByVal t725 As String,
                        ByVal t726 As String, ByVal t727 As String, ByVal t728 As String, ByVal t729 As String, ByVal t730 As String, ByVal t731 As String,
                        ByVal t732 As String, ByVal t733 As String, ByVal t734 As String, ByVal t735 As String, ByVal t736 As String, ByVal t737 As String,
                        ByVal t738 As String, ByVal t739 As String, ByVal t740 As String, ByVal t741 As String, ByVal t742 As String, ByVal t743 As String,
                        ByVal t744 As String, ByVal t745 As String, ByVal t746 As String, ByVal t747 As String, ByVal t748 As String, ByVal t749 As String,
                        ByVal t750 As String, ByVal t751 As String, ByVal t752 As String, ByVal t753 As String, ByVal t754 As String, ByVal t755 As String,
                        ByVal t756 As String, ByVal t757 As String, ByVal t758 As String, ByVal t759 As String, ByVal t760 As String, ByVal t761 As String,
                        ByVal t762 As String, ByVal t763 As String, ByVal t764 As String, ByVal t765 As String, ByVal t766 As String, ByVal t767 As String,
                        ByVal t768 As String, ByVal t769 As String, ByVal t770 As String, ByVal t771 As String, ByVal t772 As String, ByVal t773 As String,
                        ByVal t774 As String, ByVal t775 As String, ByVal t776 As String, ByVal t777 As String, ByVal t778 As String, ByVal t779 As String,
                        ByVal t780 As String, ByVal t781 As String, ByVal t782 As String, ByVal t783 As String, ByVal t784 As String, ByVal t785 As String,
                        ByVal t786 As String, ByVal t787 As String, ByVal t788 As String, ByVal t789 As String, ByVal t790 As String, ByVal t791 As String,
                        ByVal t792 As String, ByVal t793 As String, ByVal t794 As String, ByVal t795 As String, ByVal t796 As String, ByVal t797 As String,
                        ByVal t798 As String, ByVal t799 As String, ByVal t800 As String) As Boolean

        ' oCmd is a form-level field and is replaced on each call, so a command left over from an
        ' earlier call is dropped here. Afterwards only its Connection is used. The statement
        ' itself runs through oCmd1, while oCmd carries the connection that the Finally block
        ' closes.
        oCmd = New SqlCommand
        ' A fresh SqlConnection is built from CSUD, the same connection string the other forms
        ' here give their SqlDataAdapters. The row therefore goes into the working database, not
        ' into the print database (CSQD) that Form3's print_row writes to. The connection is still
        ' closed at this point.
        oCmd.Connection = New SqlConnection(CSUD)
        ' oCmd1 shares oCmd's connection, so opening and closing oCmd.Connection governs both
        ' commands.
        Dim oCmd1 As SqlCommand = New SqlCommand("", oCmd.Connection)
        ' Everything from opening the connection to running the insert sits inside this Try. Any
        ' failure along the way ends in the Catch below with a message and False rather than an
        ' exception reaching the caller: an unreachable server, a taa column the table lacks, or a
        ' value that will not convert to its column's type.
        Try
            ' The connection is opened before the text and parameters are built, whereas
            ' update_record2 opens it only just before executing. If Open fails, nothing has been
            ' sent and no row exists, and control goes straight to the Catch.
            oCmd.Connection.Open()
            ' Array position is column position: t1 fills the table's first insertable column and
            ' t800 the last.
            Dim values() As String = {
     t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
     t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
     t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
     t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
     t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
     t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
     t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140,
     t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160,
     t161, t162, t163, t164, t165, t166, t167, t168, t169, t170, t171, t172, t173, t174, t175, t176, t177, t178, t179, t180,
     t181, t182, t183, t184, t185, t186, t187, t188, t189, t190, t191, t192, t193, t194, t195, t196, t197, t198, t199, t200,
     t201, t202, t203, t204, t205, t206, t207, t208, t209, t210, t211, t212, t213, t214, t215, t216, t217, t218, t219, t220,
     t221, t222, t223, t224, t225, t226, t227, t228, t229, t230, t231, t232, t233, t234, t235, t236, t237, t238, t239, t240,
     t241, t242, t243, t244, t245, t246, t247, t248, t249, t250, t251, t252, t253, t254, t255, t256, t257, t258, t259, t260,
     t261, t262, t263, t264, t265, t266, t267, t268, t269, t270, t271, t272, t273, t274, t275, t276, t277, t278, t279, t280,
     t281, t282, t283, t284, t285, t286, t287, t288, t289, t290, t291, t292, t293, t294, t295, t296, t297, t298, t299, t300,
     t301, t302, t303, t304, t305, t306, t307, t308, t309, t310, t311, t312, t313, t314, t315, t316, t317, t318, t319, t320,
     t321, t322, t323, t324, t325, t326, t327, t328, t329, t330, t331, t332, t333, t334, t335, t336, t337, t338, t339, t340,
     t341, t342, t343, t344, t345, t346, t347, t348, t349, t350, t351, t352, t353, t354, t355, t356, t357, t358, t359, t360,
     t361, t362, t363, t364, t365, t366, t367, t368, t369, t370, t371, t372, t373, t374, t375, t376, t377, t378, t379, t380,
     t381, t382, t383, t384, t385, t386, t387, t388, t389, t390, t391, t392, t393, t394, t395, t396, t397, t398, t399, t400,
     t401, t402, t403, t404, t405, t406, t407, t408, t409, t410, t411, t412, t413, t414, t415, t416, t417, t418, t419, t420,
     t421, t422, t423, t424, t425, t426, t427, t428, t429, t430, t431, t432, t433, t434, t435, t436, t437, t438, t439, t440,
     t441, t442, t443, t444, t445, t446, t447, t448, t449, t450, t451, t452, t453, t454, t455, t456, t457, t458, t459, t460,
     t461, t462, t463, t464, t465, t466, t467, t468, t469, t470, t471, t472, t473, t474, t475, t476, t477, t478, t479, t480,
     t481, t482, t483, t484, t485, t486, t487, t488, t489, t490, t491, t492, t493, t494, t495, t496, t497, t498, t499, t500,
     t501, t502, t503, t504, t505, t506, t507, t508, t509, t510, t511, t512, t513, t514, t515, t516, t517, t518, t519, t520,
     t521, t522, t523, t524, t525, t526, t527, t528, t529, t530, t531, t532, t533, t534, t535, t536, t537, t538, t539, t540,
     t541, t542, t543, t544, t545, t546, t547, t548, t549, t550, t551, t552, t553, t554, t555, t556, t557, t558, t559, t560,
     t561, t562, t563, t564, t565, t566, t567, t568, t569, t570, t571, t572, t573, t574, t575, t576, t577, t578, t579, t580,
     t581, t582, t583, t584, t585, t586, t587, t588, t589, t590, t591, t592, t593, t594, t595, t596, t597, t598, t599, t600,
     t601, t602, t603, t604, t605, t606, t607, t608, t609, t610, t611, t612, t613, t614, t615, t616, t617, t618, t619, t620,
     t621, t622, t623, t624, t625, t626, t627, t628, t629, t630, t631, t632, t633, t634, t635, t636, t637, t638, t639, t640,
     t641, t642, t643, t644, t645, t646, t647, t648, t649, t650, t651, t652, t653, t654, t655, t656, t657, t658, t659, t660,
     t661, t662, t663, t664, t665, t666, t667, t668, t669, t670, t671, t672, t673, t674, t675, t676, t677, t678, t679, t680,
     t681, t682, t683, t684, t685, t686, t687, t688, t689, t690, t691, t692, t693, t694, t695, t696, t697, t698, t699, t700,
     t701, t702, t703, t704, t705, t706, t707, t708, t709, t710, t711, t712, t713, t714, t715, t716, t717, t718, t719, t720,
     t721, t722, t723, t724, t725, t726, t727, t728, t729, t730, t731, t732, t733, t734, t735, t736, t737, t738, t739, t740,
     t741, t742, t743, t744, t745, t746, t747, t748, t749, t750, t751, t752, t753, t754, t755, t756, t757, t758, t759, t760,
     t761, t762, t763, t764, t765, t766, t767, t768, t769, t770, t771, t772, t773, t774, t775, t776, t777, t778, t779, t780,
     t781, t782, t783, t784, t785, t786, t787, t788, t789, t790, t791, t792, t793, t794, t795, t796, t797, t798, t799, t800}
            ' names collects the placeholders for the values clause, and cols collects the
            ' matching column names for the column list. Both gain exactly one entry per loop
            ' pass, so after the loop each holds values.Length, that is 800, entries in the same
            ' order. String.Join later turns each into one comma-separated run.
            Dim names As New List(Of String)
            ' Naming the columns makes the statement independent of the order the table declares
            ' its columns in. Any column of the table not in taa01 to taa800 is simply not named,
            ' so it takes whatever the table gives unnamed columns on insert.
            Dim cols As New List(Of String)
            ' Names and parameters are built in the same pass, so placeholder k+1 always pairs
            ' with values(k); values(0) becomes @t1.
            For k As Integer = 0 To values.Length - 1
                ' The loop bound is values.Length rather than a fixed 800, so placeholders,
                ' columns and parameters always come out in equal numbers. The last pass, k = 799,
                ' adds @t800, and the loop runs 800 times in all.
                names.Add("@t" & (k + 1))
                ' ToString("00") pads to at least two digits and never cuts any: 1 gives taa01, 9
                ' gives taa09, 10 gives taa10, 100 gives taa100 and 800 gives taa800. Columns one
                ' to nine must therefore exist in the table with a leading zero. For a table named
                ' T the finished text reads insert into T (taa01,taa02,...,taa800) values (
                ' @t1,@t2,...,@t800).
                cols.Add("taa" & (k + 1).ToString("00"))
                ' A Nothing argument is sent as an empty string, never as NULL, so that column
                ' receives '' converted to its type. AddWithValue types each parameter from the
                ' .NET String.
                oCmd1.Parameters.AddWithValue("@t" & (k + 1), If(values(k), ""))
            Next
            ' The values go onto taa01 to taa800 by name: the upgrade step tahdith150 adds taa801 to
            ' taa1000, which these inserts leave empty. table_name is placed into the text as written,
            ' so a name that needs brackets must be passed in bracketed.
            oCmd1.CommandText = "insert into " & table_name & " (" & String.Join(",", cols) & ") values ( " & String.Join(",", names) & ")"


            ' One INSERT statement with 800 parameters runs on the connection opened above. SQL
            ' Server accepts up to 2100 parameters in a request, so this fits in a single call.
            ' The affected-row count it returns is not used. A single statement either adds the
            ' whole row or none of it, so a failure here leaves no half-written row behind.
            oCmd1.ExecuteNonQuery()
            ' True is returned only after ExecuteNonQuery has finished without an exception. The
            ' Finally block still runs before the caller receives the value, so the connection is
            ' already closed when the caller continues.
            Return True

        Catch ex As Exception
            ' MsgBoxStyle.OkOnly has the value 0, so adding it leaves the box the same as
            ' Exclamation alone. The tag A3045 tells this failure apart from update_record2's
            ' A3046. The exception is shown and not rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A3045")
            ' False tells the caller the row was not written. The message has already been shown
            ' here, so a caller that also shows its own produces a second box for the same
            ' failure.
            Return False

        Finally

            ' Runs on success and on failure. Closing a connection that never opened is allowed,
            ' so a failed Open still gets here without a second error.
            oCmd.Connection.Close()

        End Try

    End Function

    ''' <summary>
    ''' Rewrites the layout row whose serial is t0: t1 to t776 go into taa01 to taa776 in order,
    ''' the same order insert_record800 writes them.
    ''' </summary>
    Public Sub update_record2(ByVal table_name As String, ByVal t0 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String,
                            ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String,
                            ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String,
                            ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String,
                            ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String,
                            ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String,
                            ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String,
                            ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String,
                            ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String,
                            ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String,
                            ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String,
                            ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String,
                            ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String,
                            ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String,
                            ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String,
                            ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String,
                            ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String,
                            ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String,
                            ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String,
                            ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String,
                            ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String,
                            ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String,
                            ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, ByVal t180 As String, ByVal t181 As String, ByVal t182 As String,
                            ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String,
                            ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String,
                            ByVal t199 As String, ByVal t200 As String, ByVal t201 As String, ByVal t202 As String, ByVal t203 As String, ByVal t204 As String, ByVal t205 As String, ByVal t206 As String,
                            ByVal t207 As String, ByVal t208 As String, ByVal t209 As String, ByVal t210 As String, ByVal t211 As String, ByVal t212 As String, ByVal t213 As String, ByVal t214 As String,
                            ByVal t215 As String, ByVal t216 As String, ByVal t217 As String, ByVal t218 As String, ByVal t219 As String, ByVal t220 As String, ByVal t221 As String, ByVal t222 As String,
                            ByVal t223 As String, ByVal t224 As String, ByVal t225 As String, ByVal t226 As String, ByVal t227 As String, ByVal t228 As String, ByVal t229 As String, ByVal t230 As String,
                            ByVal t231 As String, ByVal t232 As String, ByVal t233 As String, ByVal t234 As String, ByVal t235 As String, ByVal t236 As String, ByVal t237 As String, ByVal t238 As String,
                            ByVal t239 As String, ByVal t240 As String, ByVal t241 As String, ByVal t242 As String, ByVal t243 As String, ByVal t244 As String, ByVal t245 As String, ByVal t246 As String,
                            ByVal t247 As String, ByVal t248 As String, ByVal t249 As String, ByVal t250 As String, ByVal t251 As String, ByVal t252 As String, ByVal t253 As String, ByVal t254 As String,
                            ByVal t255 As String, ByVal t256 As String, ByVal t257 As String, ByVal t258 As String, ByVal t259 As String, ByVal t260 As String, ByVal t261 As String, ByVal t262 As String,
                            ByVal t263 As String, ByVal t264 As String, ByVal t265 As String, ByVal t266 As String, ByVal t267 As String, ByVal t268 As String, ByVal t269 As String, ByVal t270 As String,
                            ByVal t271 As String, ByVal t272 As String, ByVal t273 As String, ByVal t274 As String, ByVal t275 As String, ByVal t276 As String, ByVal t277 As String, ByVal t278 As String,
                            ByVal t279 As String, ByVal t280 As String, ByVal t281 As String, ByVal t282 As String, ByVal t283 As String, ByVal t284 As String, ByVal t285 As String, ByVal t286 As String,
                            ByVal t287 As String, ByVal t288 As String, ByVal t289 As String, ByVal t290 As String, ByVal t291 As String, ByVal t292 As String, ByVal t293 As String, ByVal t294 As String,
                            ByVal t295 As String, ByVal t296 As String, ByVal t297 As String, ByVal t298 As String, ByVal t299 As String, ByVal t300 As String, ByVal t301 As String, ByVal t302 As String,
                            ByVal t303 As String, ByVal t304 As String, ByVal t305 As String, ByVal t306 As String, ByVal t307 As String, ByVal t308 As String, ByVal t309 As String, ByVal t310 As String,
                            ByVal t311 As String, ByVal t312 As String, ByVal t313 As String, ByVal t314 As String, ByVal t315 As String, ByVal t316 As String, ByVal t317 As String, ByVal t318 As String,
                            ByVal t319 As String, ByVal t320 As String, ByVal t321 As String, ByVal t322 As String, ByVal t323 As String, ByVal t324 As String, ByVal t325 As String, ByVal t326 As String,
                            ByVal t327 As String, ByVal t328 As String, ByVal t329 As String, ByVal t330 As String, ByVal t331 As String, ByVal t332 As String, ByVal t333 As String, ByVal t334 As String,
                            ByVal t335 As String, ByVal t336 As String, ByVal t337 As String, ByVal t338 As String, ByVal t339 As String, ByVal t340 As String, ByVal t341 As String, ByVal t342 As String,
                            ByVal t343 As String, ByVal t344 As String, ByVal t345 As String, ByVal t346 As String, ByVal t347 As String, ByVal t348 As String, ByVal t349 As String, ByVal t350 As String,
                            ByVal t351 As String, ByVal t352 As String, ByVal t353 As String, ByVal t354 As String, ByVal t355 As String, ByVal t356 As String, ByVal t357 As String, ByVal t358 As String,
                            ByVal t359 As String, ByVal t360 As String, ByVal t361 As String, ByVal t362 As String, ByVal t363 As String, ByVal t364 As String, ByVal t365 As String, ByVal t366 As String,
                            ByVal t367 As String, ByVal t368 As String, ByVal t369 As String, ByVal t370 As String, ByVal t371 As String, ByVal t372 As String, ByVal t373 As String, ByVal t374 As String,
                            ByVal t375 As String, ByVal t376 As String, ByVal t377 As String, ByVal t378 As String, ByVal t379 As String, ByVal t380 As String, ByVal t381 As String, ByVal t382 As String,
                            ByVal t383 As String, ByVal t384 As String, ByVal t385 As String, ByVal t386 As String, ByVal t387 As String, ByVal t388 As String, ByVal t389 As String, ByVal t390 As String,
                            ByVal t391 As String, ByVal t392 As String, ByVal t393 As String, ByVal t394 As String, ByVal t395 As String, ByVal t396 As String, ByVal t397 As String, ByVal t398 As String,
                            ByVal t399 As String, ByVal t400 As String, ByVal t401 As String, ByVal t402 As String, ByVal t403 As String, ByVal t404 As String, ByVal t405 As String, ByVal t406 As String,
                            ByVal t407 As String, ByVal t408 As String, ByVal t409 As String, ByVal t410 As String, ByVal t411 As String, ByVal t412 As String, ByVal t413 As String, ByVal t414 As String,
                            ByVal t415 As String, ByVal t416 As String, ByVal t417 As String, ByVal t418 As String, ByVal t419 As String, ByVal t420 As String, ByVal t421 As String, ByVal t422 As String,
                            ByVal t423 As String, ByVal t424 As String, ByVal t425 As String, ByVal t426 As String, ByVal t427 As String, ByVal t428 As String, ByVal t429 As String, ByVal t430 As String,
                            ByVal t431 As String, ByVal t432 As String, ByVal t433 As String, ByVal t434 As String, ByVal t435 As String, ByVal t436 As String, ByVal t437 As String, ByVal t438 As String,
                            ByVal t439 As String, ByVal t440 As String, ByVal t441 As String, ByVal t442 As String, ByVal t443 As String, ByVal t444 As String, ByVal t445 As String, ByVal t446 As String,
                            ByVal t447 As String, ByVal t448 As String, ByVal t449 As String, ByVal t450 As String, ByVal t451 As String, ByVal t452 As String, ByVal t453 As String, ByVal t454 As String,
                            ByVal t455 As String, ByVal t456 As String, ByVal t457 As String, ByVal t458 As String, ByVal t459 As String, ByVal t460 As String, ByVal t461 As String, ByVal t462 As String,
                            ByVal t463 As String, ByVal t464 As String, ByVal t465 As String, ByVal t466 As String, ByVal t467 As String, ByVal t468 As String, ByVal t469 As String, ByVal t470 As String,
                            ByVal t471 As String, ByVal t472 As String, ByVal t473 As String, ByVal t474 As String, ByVal t475 As String, ByVal t476 As String, ByVal t477 As String, ByVal t478 As String,
                            ByVal t479 As String, ByVal t480 As String, ByVal t481 As String, ByVal t482 As String, ByVal t483 As String, ByVal t484 As String, ByVal t485 As String, ByVal t486 As String,
                            ByVal t487 As String, ByVal t488 As String, ByVal t489 As String, ByVal t490 As String, ByVal t491 As String, ByVal t492 As String, ByVal t493 As String, ByVal t494 As String,
                            ByVal t495 As String, ByVal t496 As String, ByVal t497 As String, ByVal t498 As String, ByVal t499 As String, ByVal t500 As String, ByVal t501 As String, ByVal t502 As String,
                            ByVal t503 As String, ByVal t504 As String, ByVal t505 As String, ByVal t506 As String, ByVal t507 As String, ByVal t508 As String, ByVal t509 As String, ByVal t510 As String,
                            ByVal t511 As String, ByVal t512 As String, ByVal t513 As String, ByVal t514 As String, ByVal t515 As String, ByVal t516 As String, ByVal t517 As String, ByVal t518 As String,
                            ByVal t519 As String, ByVal t520 As String, ByVal t521 As String, ByVal t522 As String, ByVal t523 As String, ByVal t524 As String, ByVal t525 As String, ByVal t526 As String,
                            ByVal t527 As String, ByVal t528 As String, ByVal t529 As String, ByVal t530 As String, ByVal t531 As String, ByVal t532 As String, ByVal t533 As String, ByVal t534 As String,
                            ByVal t535 As String, ByVal t536 As String, ByVal t537 As String, ByVal t538 As String, ByVal t539 As String, ByVal t540 As String, ByVal t541 As String, ByVal t542 As String,
                            ByVal t543 As String, ByVal t544 As String, ByVal t545 As String, ByVal t546 As String, ByVal t547 As String, ByVal t548 As String, ByVal t549 As String, ByVal t550 As String,
                            ByVal t551 As String, ByVal t552 As String, ByVal t553 As String, ByVal t554 As String, ByVal t555 As String, ByVal t556 As String, ByVal t557 As String, ByVal t558 As String,
                            ByVal t559 As String, ByVal t560 As String, ByVal t561 As String, ByVal t562 As String, ByVal t563 As String, ByVal t564 As String, ByVal t565 As String, ByVal t566 As String,
                            ByVal t567 As String, ByVal t568 As String, ByVal t569 As String, ByVal t570 As String, ByVal t571 As String, ByVal t572 As String, ByVal t573 As String, ByVal t574 As String,
                            ByVal t575 As String, ByVal t576 As String, ByVal t577 As String, ByVal t578 As String, ByVal t579 As String, ByVal t580 As String, ByVal t581 As String, ByVal t582 As String,
                            ByVal t583 As String, ByVal t584 As String, ByVal t585 As String, ByVal t586 As String, ByVal t587 As String, ByVal t588 As String, ByVal t589 As String, ByVal t590 As String,
                            ByVal t591 As String, ByVal t592 As String, ByVal t593 As String, ByVal t594 As String, ByVal t595 As String, ByVal t596 As String, ByVal t597 As String, ByVal t598 As String,
                            ByVal t599 As String, ByVal t600 As String, ByVal t601 As String, ByVal t602 As String, ByVal t603 As String, ByVal t604 As String, ByVal t605 As String, ByVal t606 As String,
                            ByVal t607 As String, ByVal t608 As String, ByVal t609 As String, ByVal t610 As String, ByVal t611 As String, ByVal t612 As String, ByVal t613 As String, ByVal t614 As String,
                            ByVal t615 As String, ByVal t616 As String, ByVal t617 As String, ByVal t618 As String, ByVal t619 As String, ByVal t620 As String, ByVal t621 As String, ByVal t622 As String,
                            ByVal t623 As String, ByVal t624 As String, ByVal t625 As String, ByVal t626 As String, ByVal t627 As String, ByVal t628 As String, ByVal t629 As String, ByVal t630 As String,
                            ByVal t631 As String, ByVal t632 As String, ByVal t633 As String, ByVal t634 As String, ByVal t635 As String, ByVal t636 As String, ByVal t637 As String, ByVal t638 As String,
                            ByVal t639 As String, ByVal t640 As String, ByVal t641 As String, ByVal t642 As String, ByVal t643 As String, ByVal t644 As String, ByVal t645 As String, ByVal t646 As String,
                            ByVal t647 As String, ByVal t648 As String, ByVal t649 As String, ByVal t650 As String, ByVal t651 As String, ByVal t652 As String, ByVal t653 As String, ByVal t654 As String,
                            ByVal t655 As String, ByVal t656 As String, ByVal t657 As String, ByVal t658 As String, ByVal t659 As String, ByVal t660 As String, ByVal t661 As String, ByVal t662 As String,
                            ByVal t663 As String, ByVal t664 As String, ByVal t665 As String, ByVal t666 As String, ByVal t667 As String, ByVal t668 As String, ByVal t669 As String, ByVal t670 As String,
                            ByVal t671 As String, ByVal t672 As String, ByVal t673 As String, ByVal t674 As String, ByVal t675 As String, ByVal t676 As String, ByVal t677 As String, ByVal t678 As String,
                            ByVal t679 As String, ByVal t680 As String, ByVal t681 As String, ByVal t682 As String, ByVal t683 As String, ByVal t684 As String, ByVal t685 As String, ByVal t686 As String,
                            ByVal t687 As String, ByVal t688 As String, ByVal t689 As String, ByVal t690 As String, ByVal t691 As String, ByVal t692 As String, ByVal t693 As String, ByVal t694 As String,
                            ByVal t695 As String, ByVal t696 As String, ByVal t697 As String, ByVal t698 As String, ByVal t699 As String, ByVal t700 As String, ByVal t701 As String, ByVal t702 As String,
                            ByVal t703 As String, ByVal t704 As String, ByVal t705 As String, ByVal t706 As String, ByVal t707 As String, ByVal t708 As String, ByVal t709 As String, ByVal t710 As String,
                            ByVal t711 As String, ByVal t712 As String, ByVal t713 As String, ByVal t714 As String, ByVal t715 As String, ByVal t716 As String, ByVal t717 As String, ByVal t718 As String,
                            ByVal t719 As String, ByVal t720 As String, ByVal t721 As String, ByVal t722 As String, ByVal t723 As String, ByVal t724 As String, ByVal t725 As String, ByVal t726 As String,
                            ByVal t727 As String, ByVal t728 As String, ByVal t729 As String, ByVal t730 As String, ByVal t731 As String, ByVal t732 As String, ByVal t733 As String, ByVal t734 As String,
                            ByVal t735 As String, ByVal t736 As String, ByVal t737 As String, ByVal t738 As String, ByVal t739 As String, ByVal t740 As String, ByVal t741 As String, ByVal t742 As String,
                            ByVal t743 As String, ByVal t744 As String, ByVal t745 As String, ByVal t746 As String, ByVal t747 As String, ByVal t748 As String, ByVal t749 As String, ByVal t750 As String,
                            ByVal t751 As String, ByVal t752 As String, ByVal t753 As String, ByVal t754 As String, ByVal t755 As String, ByVal t756 As String, ByVal t757 As String, ByVal t758 As String,
                            ByVal t759 As String, ByVal t760 As String, ByVal t761 As String, ByVal t762 As String, ByVal t763 As String, ByVal t764 As String, ByVal t765 As String, ByVal t766 As String,
                            ByVal t767 As String, ByVal t768 As String, ByVal t769 As String, ByVal t770 As String, ByVal t771 As String, ByVal t772 As String, ByVal t773 As String, ByVal t774 As String,
                            ByVal t775 As String, ByVal t776 As String)
        ' As in insert_record800, oCmd is replaced with a new command whose only use is to carry
        ' the connection; the update itself runs through oCmd1. The previous command object held
        ' by the field is dropped.
        oCmd = New SqlCommand
        ' The connection is built from CSUD but stays closed while the statement text and its 777
        ' parameters are put together. It is opened only once everything is ready to send.
        oCmd.Connection = New SqlConnection(CSUD)
        ' The 776 arguments t1 to t776 go into values in order, so values(i - 1) holds ti, which
        ' both the SET list and the parameter loop below rely on. t0 is kept out of the array
        ' because it selects the row rather than filling a column.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
            t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
            t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
            t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140,
            t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160,
            t161, t162, t163, t164, t165, t166, t167, t168, t169, t170, t171, t172, t173, t174, t175, t176, t177, t178, t179, t180,
            t181, t182, t183, t184, t185, t186, t187, t188, t189, t190, t191, t192, t193, t194, t195, t196, t197, t198, t199, t200,
            t201, t202, t203, t204, t205, t206, t207, t208, t209, t210, t211, t212, t213, t214, t215, t216, t217, t218, t219, t220,
            t221, t222, t223, t224, t225, t226, t227, t228, t229, t230, t231, t232, t233, t234, t235, t236, t237, t238, t239, t240,
            t241, t242, t243, t244, t245, t246, t247, t248, t249, t250, t251, t252, t253, t254, t255, t256, t257, t258, t259, t260,
            t261, t262, t263, t264, t265, t266, t267, t268, t269, t270, t271, t272, t273, t274, t275, t276, t277, t278, t279, t280,
            t281, t282, t283, t284, t285, t286, t287, t288, t289, t290, t291, t292, t293, t294, t295, t296, t297, t298, t299, t300,
            t301, t302, t303, t304, t305, t306, t307, t308, t309, t310, t311, t312, t313, t314, t315, t316, t317, t318, t319, t320,
            t321, t322, t323, t324, t325, t326, t327, t328, t329, t330, t331, t332, t333, t334, t335, t336, t337, t338, t339, t340,
            t341, t342, t343, t344, t345, t346, t347, t348, t349, t350, t351, t352, t353, t354, t355, t356, t357, t358, t359, t360,
            t361, t362, t363, t364, t365, t366, t367, t368, t369, t370, t371, t372, t373, t374, t375, t376, t377, t378, t379, t380,
            t381, t382, t383, t384, t385, t386, t387, t388, t389, t390, t391, t392, t393, t394, t395, t396, t397, t398, t399, t400,
            t401, t402, t403, t404, t405, t406, t407, t408, t409, t410, t411, t412, t413, t414, t415, t416, t417, t418, t419, t420,
            t421, t422, t423, t424, t425, t426, t427, t428, t429, t430, t431, t432, t433, t434, t435, t436, t437, t438, t439, t440,
            t441, t442, t443, t444, t445, t446, t447, t448, t449, t450, t451, t452, t453, t454, t455, t456, t457, t458, t459, t460,
            t461, t462, t463, t464, t465, t466, t467, t468, t469, t470, t471, t472, t473, t474, t475, t476, t477, t478, t479, t480,
            t481, t482, t483, t484, t485, t486, t487, t488, t489, t490, t491, t492, t493, t494, t495, t496, t497, t498, t499, t500,
            t501, t502, t503, t504, t505, t506, t507, t508, t509, t510, t511, t512, t513, t514, t515, t516, t517, t518, t519, t520,
            t521, t522, t523, t524, t525, t526, t527, t528, t529, t530, t531, t532, t533, t534, t535, t536, t537, t538, t539, t540,
            t541, t542, t543, t544, t545, t546, t547, t548, t549, t550, t551, t552, t553, t554, t555, t556, t557, t558, t559, t560,
            t561, t562, t563, t564, t565, t566, t567, t568, t569, t570, t571, t572, t573, t574, t575, t576, t577, t578, t579, t580,
            t581, t582, t583, t584, t585, t586, t587, t588, t589, t590, t591, t592, t593, t594, t595, t596, t597, t598, t599, t600,
            t601, t602, t603, t604, t605, t606, t607, t608, t609, t610, t611, t612, t613, t614, t615, t616, t617, t618, t619, t620,
            t621, t622, t623, t624, t625, t626, t627, t628, t629, t630, t631, t632, t633, t634, t635, t636, t637, t638, t639, t640,
            t641, t642, t643, t644, t645, t646, t647, t648, t649, t650, t651, t652, t653, t654, t655, t656, t657, t658, t659, t660,
            t661, t662, t663, t664, t665, t666, t667, t668, t669, t670, t671, t672, t673, t674, t675, t676, t677, t678, t679, t680,
            t681, t682, t683, t684, t685, t686, t687, t688, t689, t690, t691, t692, t693, t694, t695, t696, t697, t698, t699, t700,
            t701, t702, t703, t704, t705, t706, t707, t708, t709, t710, t711, t712, t713, t714, t715, t716, t717, t718, t719, t720,
            t721, t722, t723, t724, t725, t726, t727, t728, t729, t730, t731, t732, t733, t734, t735, t736, t737, t738, t739, t740,
            t741, t742, t743, t744, t745, t746, t747, t748, t749, t750, t751, t752, t753, t754, t755, t756, t757, t758, t759, t760,
            t761, t762, t763, t764, t765, t766, t767, t768, t769, t770, t771, t772, t773, t774, t775, t776}
        ' table_name goes into the text unchanged, as in insert_record800. Only string work
        ' happens before the Try, so nothing up to there touches the database. For a table named T
        ' the finished text reads update T set taa01 = @t1, taa02 = @t2, ..., taa776 = @t776 where
        ' serial = @t0.
        Dim strsql1 As String = "update " & table_name & " set "
        ' The SET list runs to values.Length, which is 776, so only taa01 to taa776 are rewritten.
        ' taa777 and any later column keep what is already stored in the row, including values
        ' that insert_record800 wrote into taa777 to taa800.
        For i As Integer = 1 To values.Length
            ' A separator goes before every item except the first, so the list has no leading or
            ' trailing comma: i = 1 adds "taa01 = @t1" and i = 2 adds ", taa02 = @t2".
            If i > 1 Then strsql1 &= ", "
            ' The column name uses the same two-digit padding as insert_record800, so i = 7 gives
            ' taa07 = @t7 and i = 776 gives taa776 = @t776. The same number i names both the
            ' column and its placeholder, which keeps each value on its own column.
            strsql1 &= "taa" & i.ToString("00") & " = @t" & i
        Next
        ' Every row whose serial equals t0 is rewritten. If no row matches, the statement changes
        ' nothing and raises no error. The Sub then ends without any message, and the caller
        ' cannot tell that nothing was saved.
        strsql1 &= " where serial = @t0"
        ' The Try covers building the parameters, opening the connection and executing; any
        ' failure among them ends in the Catch below. Because this is a Sub, the caller gets no
        ' success or failure flag either way.
        Try
            ' oCmd1 is created on oCmd's connection, so the Finally that closes oCmd.Connection
            ' also ends the connection oCmd1 used.
            Dim oCmd1 As New SqlCommand(strsql1, oCmd.Connection)
            ' A Nothing t0 is sent as an empty string. SQL Server compares it with serial under
            ' its usual type conversion, so the WHERE then looks for rows whose serial equals that
            ' converted empty value rather than failing outright.
            oCmd1.Parameters.AddWithValue("@t0", If(t0, ""))
            ' Parameters are added with the same numbering as the SET list, so @ti always receives
            ' values(i - 1), that is ti. Together with @t0 this makes 777 parameters, well under
            ' SQL Server's 2100 per request.
            For i As Integer = 1 To values.Length
                ' A Nothing argument is sent as an empty string rather than being skipped. It
                ' therefore overwrites its column with an empty value converted to the column's
                ' type, instead of leaving the stored value as it was.
                oCmd1.Parameters.AddWithValue("@t" & i, If(values(i - 1), ""))
            Next
            ' Opening only now means a connection failure comes after all the building work, and
            ' it goes to the Catch like any other error.
            oCmd.Connection.Open()
            ' A single UPDATE statement changes all matched rows or none of them. The count of
            ' affected rows is discarded, which is why a serial that matches nothing goes
            ' unnoticed.
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' Tag A3046 marks update failures. The exception is shown and not rethrown, so
            ' execution returns normally to the caller as if the call had finished.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3046")
        Finally
            ' Closes the connection on every path out of the Try, as in insert_record800. oCmd
            ' keeps the closed connection object until the next call to either method replaces it.
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
