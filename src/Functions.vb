Option Explicit On

Imports System.Math
Imports Microsoft.VisualBasic

Partial Module Functions

    ''' <summary>
    ''' Maps the row picked in frmMain.cbocommentary to the code stored for that player, by list
    ''' position alone. The text of the entry is never read, so the order of this table must match
    ''' the order of the combo box items exactly: inserting, removing or moving one item shifts
    ''' every later row onto the wrong code. Listed rows produce codes 1 to 1157 plus 65535, and 0
    ''' is reserved for "no match". Codes 1 to 987 appear in ascending order in runs, with blocks of
    ''' higher codes (988 to 1157) placed between the runs. Not every number in the high range is
    ''' produced; for example, 1045 never appears between 1044 and 1046. Codes pass 255 from index
    ''' 301 on, so the result needs the full 16 bits of the UShort.
    ''' </summary>
    Public Function commentarynamestosave_module() As UShort

        ' A ComboBox reports -1 when no item is selected. That value matches no Case and falls
        ' through to Case Else, returning 0.
        Select Case frmMain.cbocommentary.SelectedIndex
            ' First run: code = index + 1, so index 0 gives 1 and index 41 gives 42.
            Case 0 : Return 1
            Case 1 : Return 2
            Case 2 : Return 3
            Case 3 : Return 4
            Case 4 : Return 5
            Case 5 : Return 6
            Case 6 : Return 7
            Case 7 : Return 8
            Case 8 : Return 9
            Case 9 : Return 10
            Case 10 : Return 11
            Case 11 : Return 12
            Case 12 : Return 13
            Case 13 : Return 14
            Case 14 : Return 15
            Case 15 : Return 16
            Case 16 : Return 17
            Case 17 : Return 18
            Case 18 : Return 19
            Case 19 : Return 20
            Case 20 : Return 21
            Case 21 : Return 22
            Case 22 : Return 23
            Case 23 : Return 24
            Case 24 : Return 25
            Case 25 : Return 26
            Case 26 : Return 27
            Case 27 : Return 28
            Case 28 : Return 29
            Case 29 : Return 30
            Case 30 : Return 31
            Case 31 : Return 32
            Case 32 : Return 33
            Case 33 : Return 34
            Case 34 : Return 35
            Case 35 : Return 36
            Case 36 : Return 37
            Case 37 : Return 38
            Case 38 : Return 39
            Case 39 : Return 40
            Case 40 : Return 41
            Case 41 : Return 42
            ' High block of 16 rows. Indexes 42 to 44 give 1000 to 1002, and 45 to 57 give index +
            ' 971 (45 gives 1016, 57 gives 1028). Codes 1003 to 1015 come later in the table, not
            ' here.
            Case 42 : Return 1000
            Case 43 : Return 1001
            Case 44 : Return 1002
            Case 45 : Return 1016
            Case 46 : Return 1017
            Case 47 : Return 1018
            Case 48 : Return 1019
            Case 49 : Return 1020
            Case 50 : Return 1021
            Case 51 : Return 1022
            Case 52 : Return 1023
            Case 53 : Return 1024
            Case 54 : Return 1025
            Case 55 : Return 1026
            Case 56 : Return 1027
            Case 57 : Return 1028
            ' The low run resumes at 43 with code = index - 15 (58 gives 43, 149 gives 134). Each
            ' row in a high block pushes later low codes one index further away: the 16 rows above
            ' turn +1 into -15. Adding or removing a high row therefore changes the offset of
            ' every run after it.
            Case 58 : Return 43
            Case 59 : Return 44
            Case 60 : Return 45
            Case 61 : Return 46
            Case 62 : Return 47
            Case 63 : Return 48
            Case 64 : Return 49
            Case 65 : Return 50
            Case 66 : Return 51
            Case 67 : Return 52
            Case 68 : Return 53
            Case 69 : Return 54
            Case 70 : Return 55
            Case 71 : Return 56
            Case 72 : Return 57
            Case 73 : Return 58
            Case 74 : Return 59
            Case 75 : Return 60
            Case 76 : Return 61
            Case 77 : Return 62
            Case 78 : Return 63
            Case 79 : Return 64
            Case 80 : Return 65
            Case 81 : Return 66
            Case 82 : Return 67
            Case 83 : Return 68
            Case 84 : Return 69
            Case 85 : Return 70
            Case 86 : Return 71
            Case 87 : Return 72
            Case 88 : Return 73
            Case 89 : Return 74
            Case 90 : Return 75
            Case 91 : Return 76
            Case 92 : Return 77
            Case 93 : Return 78
            Case 94 : Return 79
            Case 95 : Return 80
            Case 96 : Return 81
            Case 97 : Return 82
            Case 98 : Return 83
            Case 99 : Return 84
            Case 100 : Return 85
            Case 101 : Return 86
            Case 102 : Return 87
            Case 103 : Return 88
            Case 104 : Return 89
            Case 105 : Return 90
            Case 106 : Return 91
            Case 107 : Return 92
            Case 108 : Return 93
            Case 109 : Return 94
            Case 110 : Return 95
            Case 111 : Return 96
            Case 112 : Return 97
            Case 113 : Return 98
            Case 114 : Return 99
            Case 115 : Return 100
            Case 116 : Return 101
            Case 117 : Return 102
            Case 118 : Return 103
            Case 119 : Return 104
            Case 120 : Return 105
            Case 121 : Return 106
            Case 122 : Return 107
            Case 123 : Return 108
            Case 124 : Return 109
            Case 125 : Return 110
            Case 126 : Return 111
            Case 127 : Return 112
            Case 128 : Return 113
            Case 129 : Return 114
            Case 130 : Return 115
            Case 131 : Return 116
            Case 132 : Return 117
            Case 133 : Return 118
            Case 134 : Return 119
            Case 135 : Return 120
            Case 136 : Return 121
            Case 137 : Return 122
            Case 138 : Return 123
            Case 139 : Return 124
            Case 140 : Return 125
            Case 141 : Return 126
            Case 142 : Return 127
            Case 143 : Return 128
            Case 144 : Return 129
            Case 145 : Return 130
            Case 146 : Return 131
            Case 147 : Return 132
            Case 148 : Return 133
            Case 149 : Return 134
            ' High block of 13 rows: 150 gives 989, 151 gives 1008, 152 gives 1010, and 153 to 162
            ' give index + 876 (1029 to 1038).
            Case 150 : Return 989
            ' Codes 988 to 1015 form no runs. Each sits alone or in a short group inside some high
            ' block. Their indexes, for a reverse lookup: 988 at 348, 989 at 150, 990 at 390, 991
            ' at 712, 992 at 851, 993 at 996, 994 at 785, 995 at 300, 996 at 765, 997 at 239, 999
            ' at 713, 1000 to 1002 at 42 to 44, 1003 at 1078, 1004 at 1129, 1005 and 1006 at 474
            ' and 475, 1007 at 852, 1008 here, 1010 at 152, 1011 at 887, 1013 at 997, 1014 at 714
            ' and 1015 at 998.
            Case 151 : Return 1008
            Case 152 : Return 1010
            Case 153 : Return 1029
            Case 154 : Return 1030
            Case 155 : Return 1031
            Case 156 : Return 1032
            Case 157 : Return 1033
            Case 158 : Return 1034
            Case 159 : Return 1035
            Case 160 : Return 1036
            Case 161 : Return 1037
            Case 162 : Return 1038
            ' Low run with code = index - 28 (163 gives 135, 231 gives 203). This run includes 148
            ' at index 176, which index 1054 returns again.
            Case 163 : Return 135
            Case 164 : Return 136
            Case 165 : Return 137
            Case 166 : Return 138
            Case 167 : Return 139
            Case 168 : Return 140
            Case 169 : Return 141
            Case 170 : Return 142
            Case 171 : Return 143
            Case 172 : Return 144
            Case 173 : Return 145
            Case 174 : Return 146
            Case 175 : Return 147
            Case 176 : Return 148
            Case 177 : Return 149
            Case 178 : Return 150
            Case 179 : Return 151
            Case 180 : Return 152
            Case 181 : Return 153
            Case 182 : Return 154
            Case 183 : Return 155
            Case 184 : Return 156
            Case 185 : Return 157
            Case 186 : Return 158
            Case 187 : Return 159
            Case 188 : Return 160
            Case 189 : Return 161
            Case 190 : Return 162
            Case 191 : Return 163
            Case 192 : Return 164
            Case 193 : Return 165
            Case 194 : Return 166
            Case 195 : Return 167
            Case 196 : Return 168
            Case 197 : Return 169
            Case 198 : Return 170
            Case 199 : Return 171
            Case 200 : Return 172
            Case 201 : Return 173
            Case 202 : Return 174
            Case 203 : Return 175
            Case 204 : Return 176
            Case 205 : Return 177
            Case 206 : Return 178
            Case 207 : Return 179
            Case 208 : Return 180
            Case 209 : Return 181
            Case 210 : Return 182
            Case 211 : Return 183
            Case 212 : Return 184
            Case 213 : Return 185
            Case 214 : Return 186
            Case 215 : Return 187
            Case 216 : Return 188
            Case 217 : Return 189
            Case 218 : Return 190
            Case 219 : Return 191
            Case 220 : Return 192
            Case 221 : Return 193
            Case 222 : Return 194
            Case 223 : Return 195
            Case 224 : Return 196
            Case 225 : Return 197
            Case 226 : Return 198
            Case 227 : Return 199
            Case 228 : Return 200
            Case 229 : Return 201
            Case 230 : Return 202
            Case 231 : Return 203
            ' High block of 8 rows. Indexes 232 to 237 give 1039 to 1044, 238 repeats a low code,
            ' and 239 gives 997.
            Case 232 : Return 1039
            Case 233 : Return 1040
            Case 234 : Return 1041
            Case 235 : Return 1042
            Case 236 : Return 1043
            Case 237 : Return 1044
            ' Index 238 returns 45, the same code as index 60. A stored code therefore does not
            ' always point back to one list row, and any reverse lookup from code to index has to
            ' choose between the two. The same pattern recurs below: a low code repeated at the
            ' end of a high block.
            Case 238 : Return 45
            Case 239 : Return 997
            ' Low run with code = index - 36 (240 gives 204, 291 gives 255).
            Case 240 : Return 204
            Case 241 : Return 205
            Case 242 : Return 206
            Case 243 : Return 207
            Case 244 : Return 208
            Case 245 : Return 209
            Case 246 : Return 210
            Case 247 : Return 211
            Case 248 : Return 212
            Case 249 : Return 213
            Case 250 : Return 214
            Case 251 : Return 215
            Case 252 : Return 216
            Case 253 : Return 217
            Case 254 : Return 218
            Case 255 : Return 219
            Case 256 : Return 220
            Case 257 : Return 221
            Case 258 : Return 222
            Case 259 : Return 223
            Case 260 : Return 224
            Case 261 : Return 225
            Case 262 : Return 226
            Case 263 : Return 227
            Case 264 : Return 228
            Case 265 : Return 229
            Case 266 : Return 230
            Case 267 : Return 231
            Case 268 : Return 232
            Case 269 : Return 233
            Case 270 : Return 234
            Case 271 : Return 235
            Case 272 : Return 236
            Case 273 : Return 237
            Case 274 : Return 238
            Case 275 : Return 239
            Case 276 : Return 240
            Case 277 : Return 241
            Case 278 : Return 242
            Case 279 : Return 243
            Case 280 : Return 244
            Case 281 : Return 245
            Case 282 : Return 246
            Case 283 : Return 247
            Case 284 : Return 248
            Case 285 : Return 249
            Case 286 : Return 250
            Case 287 : Return 251
            Case 288 : Return 252
            Case 289 : Return 253
            Case 290 : Return 254
            Case 291 : Return 255
            ' High block of 9 rows. Indexes 292 to 298 give 1046 to 1052, 299 repeats 53 (also
            ' returned by index 68), and 300 gives 995.
            Case 292 : Return 1046
            Case 293 : Return 1047
            Case 294 : Return 1048
            Case 295 : Return 1049
            Case 296 : Return 1050
            Case 297 : Return 1051
            Case 298 : Return 1052
            Case 299 : Return 53
            Case 300 : Return 995
            ' Low run with code = index - 45 (301 gives 256, 313 gives 268).
            Case 301 : Return 256
            Case 302 : Return 257
            Case 303 : Return 258
            Case 304 : Return 259
            Case 305 : Return 260
            Case 306 : Return 261
            Case 307 : Return 262
            Case 308 : Return 263
            Case 309 : Return 264
            Case 310 : Return 265
            Case 311 : Return 266
            Case 312 : Return 267
            Case 313 : Return 268
            ' Indexes 314 to 317 give 1054 to 1057.
            Case 314 : Return 1054
            Case 315 : Return 1055
            Case 316 : Return 1056
            Case 317 : Return 1057
            ' Repeats 9, which index 8 also returns.
            Case 318 : Return 9
            ' Low run with code = index - 50 (319 gives 269, 344 gives 294).
            Case 319 : Return 269
            Case 320 : Return 270
            Case 321 : Return 271
            Case 322 : Return 272
            Case 323 : Return 273
            Case 324 : Return 274
            Case 325 : Return 275
            Case 326 : Return 276
            Case 327 : Return 277
            Case 328 : Return 278
            Case 329 : Return 279
            Case 330 : Return 280
            Case 331 : Return 281
            Case 332 : Return 282
            Case 333 : Return 283
            Case 334 : Return 284
            Case 335 : Return 285
            Case 336 : Return 286
            Case 337 : Return 287
            Case 338 : Return 288
            Case 339 : Return 289
            Case 340 : Return 290
            Case 341 : Return 291
            Case 342 : Return 292
            Case 343 : Return 293
            Case 344 : Return 294
            ' High block of 4 rows: 345 and 346 give 1058 and 1059, 347 repeats 60 (also index
            ' 75), and 348 gives 988.
            Case 345 : Return 1058
            Case 346 : Return 1059
            Case 347 : Return 60
            Case 348 : Return 988
            ' Low run with code = index - 54 (349 gives 295, 389 gives 335).
            Case 349 : Return 295
            Case 350 : Return 296
            Case 351 : Return 297
            Case 352 : Return 298
            Case 353 : Return 299
            Case 354 : Return 300
            Case 355 : Return 301
            Case 356 : Return 302
            Case 357 : Return 303
            Case 358 : Return 304
            Case 359 : Return 305
            Case 360 : Return 306
            Case 361 : Return 307
            Case 362 : Return 308
            Case 363 : Return 309
            Case 364 : Return 310
            Case 365 : Return 311
            Case 366 : Return 312
            Case 367 : Return 313
            Case 368 : Return 314
            Case 369 : Return 315
            Case 370 : Return 316
            Case 371 : Return 317
            Case 372 : Return 318
            Case 373 : Return 319
            Case 374 : Return 320
            Case 375 : Return 321
            Case 376 : Return 322
            Case 377 : Return 323
            Case 378 : Return 324
            Case 379 : Return 325
            Case 380 : Return 326
            Case 381 : Return 327
            Case 382 : Return 328
            Case 383 : Return 329
            Case 384 : Return 330
            Case 385 : Return 331
            Case 386 : Return 332
            Case 387 : Return 333
            Case 388 : Return 334
            Case 389 : Return 335
            ' High block of 6 rows: 390 gives 990, 391 to 394 give 1061 to 1064, and 395 repeats
            ' 65 (also index 80).
            Case 390 : Return 990
            Case 391 : Return 1061
            Case 392 : Return 1062
            Case 393 : Return 1063
            Case 394 : Return 1064
            Case 395 : Return 65
            ' Low run with code = index - 60 (396 gives 336, 473 gives 413).
            Case 396 : Return 336
            Case 397 : Return 337
            Case 398 : Return 338
            Case 399 : Return 339
            Case 400 : Return 340
            Case 401 : Return 341
            Case 402 : Return 342
            Case 403 : Return 343
            Case 404 : Return 344
            Case 405 : Return 345
            Case 406 : Return 346
            Case 407 : Return 347
            Case 408 : Return 348
            Case 409 : Return 349
            Case 410 : Return 350
            Case 411 : Return 351
            Case 412 : Return 352
            Case 413 : Return 353
            Case 414 : Return 354
            Case 415 : Return 355
            Case 416 : Return 356
            Case 417 : Return 357
            Case 418 : Return 358
            Case 419 : Return 359
            Case 420 : Return 360
            Case 421 : Return 361
            Case 422 : Return 362
            Case 423 : Return 363
            Case 424 : Return 364
            Case 425 : Return 365
            Case 426 : Return 366
            Case 427 : Return 367
            Case 428 : Return 368
            Case 429 : Return 369
            Case 430 : Return 370
            Case 431 : Return 371
            Case 432 : Return 372
            Case 433 : Return 373
            Case 434 : Return 374
            Case 435 : Return 375
            Case 436 : Return 376
            Case 437 : Return 377
            Case 438 : Return 378
            Case 439 : Return 379
            Case 440 : Return 380
            Case 441 : Return 381
            Case 442 : Return 382
            Case 443 : Return 383
            Case 444 : Return 384
            Case 445 : Return 385
            Case 446 : Return 386
            Case 447 : Return 387
            Case 448 : Return 388
            Case 449 : Return 389
            Case 450 : Return 390
            Case 451 : Return 391
            Case 452 : Return 392
            Case 453 : Return 393
            Case 454 : Return 394
            Case 455 : Return 395
            Case 456 : Return 396
            Case 457 : Return 397
            Case 458 : Return 398
            Case 459 : Return 399
            Case 460 : Return 400
            Case 461 : Return 401
            Case 462 : Return 402
            Case 463 : Return 403
            Case 464 : Return 404
            Case 465 : Return 405
            Case 466 : Return 406
            Case 467 : Return 407
            Case 468 : Return 408
            Case 469 : Return 409
            Case 470 : Return 410
            Case 471 : Return 411
            Case 472 : Return 412
            Case 473 : Return 413
            ' High block of 12 rows: 474 and 475 give 1005 and 1006, 476 to 484 give 1066 to 1074,
            ' and 485 repeats 75 (also index 90).
            Case 474 : Return 1005
            Case 475 : Return 1006
            Case 476 : Return 1066
            Case 477 : Return 1067
            Case 478 : Return 1068
            Case 479 : Return 1069
            Case 480 : Return 1070
            Case 481 : Return 1071
            Case 482 : Return 1072
            Case 483 : Return 1073
            Case 484 : Return 1074
            Case 485 : Return 75
            ' Low run with code = index - 72 (486 gives 414, 494 gives 422).
            Case 486 : Return 414
            Case 487 : Return 415
            Case 488 : Return 416
            Case 489 : Return 417
            Case 490 : Return 418
            Case 491 : Return 419
            Case 492 : Return 420
            Case 493 : Return 421
            Case 494 : Return 422
            ' Indexes 495 to 497 give 1076 to 1078, then 498 repeats 12 (also index 11).
            Case 495 : Return 1076
            Case 496 : Return 1077
            Case 497 : Return 1078
            Case 498 : Return 12
            ' Low run with code = index - 76 (499 gives 423, 519 gives 443).
            Case 499 : Return 423
            Case 500 : Return 424
            Case 501 : Return 425
            Case 502 : Return 426
            Case 503 : Return 427
            Case 504 : Return 428
            Case 505 : Return 429
            Case 506 : Return 430
            Case 507 : Return 431
            Case 508 : Return 432
            Case 509 : Return 433
            Case 510 : Return 434
            Case 511 : Return 435
            Case 512 : Return 436
            Case 513 : Return 437
            Case 514 : Return 438
            Case 515 : Return 439
            Case 516 : Return 440
            Case 517 : Return 441
            Case 518 : Return 442
            Case 519 : Return 443
            ' Indexes 520 to 523 give 1079 to 1082, then 524 repeats 83 (also index 98).
            Case 520 : Return 1079
            Case 521 : Return 1080
            Case 522 : Return 1081
            Case 523 : Return 1082
            Case 524 : Return 83
            ' Low run with code = index - 81 (525 gives 444, 570 gives 489).
            Case 525 : Return 444
            Case 526 : Return 445
            Case 527 : Return 446
            Case 528 : Return 447
            Case 529 : Return 448
            Case 530 : Return 449
            Case 531 : Return 450
            Case 532 : Return 451
            Case 533 : Return 452
            Case 534 : Return 453
            Case 535 : Return 454
            Case 536 : Return 455
            Case 537 : Return 456
            Case 538 : Return 457
            Case 539 : Return 458
            Case 540 : Return 459
            Case 541 : Return 460
            Case 542 : Return 461
            Case 543 : Return 462
            Case 544 : Return 463
            Case 545 : Return 464
            Case 546 : Return 465
            Case 547 : Return 466
            Case 548 : Return 467
            Case 549 : Return 468
            Case 550 : Return 469
            Case 551 : Return 470
            Case 552 : Return 471
            Case 553 : Return 472
            Case 554 : Return 473
            Case 555 : Return 474
            Case 556 : Return 475
            Case 557 : Return 476
            Case 558 : Return 477
            Case 559 : Return 478
            Case 560 : Return 479
            Case 561 : Return 480
            Case 562 : Return 481
            Case 563 : Return 482
            Case 564 : Return 483
            Case 565 : Return 484
            Case 566 : Return 485
            Case 567 : Return 486
            Case 568 : Return 487
            Case 569 : Return 488
            Case 570 : Return 489
            ' Indexes 571 to 577 give 1084 to 1090, then 578 repeats 91 (also index 106).
            Case 571 : Return 1084
            Case 572 : Return 1085
            Case 573 : Return 1086
            Case 574 : Return 1087
            Case 575 : Return 1088
            Case 576 : Return 1089
            Case 577 : Return 1090
            Case 578 : Return 91
            ' Low run with code = index - 89 (579 gives 490, 613 gives 524).
            Case 579 : Return 490
            Case 580 : Return 491
            Case 581 : Return 492
            Case 582 : Return 493
            Case 583 : Return 494
            Case 584 : Return 495
            Case 585 : Return 496
            Case 586 : Return 497
            Case 587 : Return 498
            ' Worked lookup from a code back to its row: 500 lies in the run 490 to 524, whose
            ' offset is index - 89, so its row is 500 + 89 = 589, which is this Case.
            ' commentarynames_module reaches the same row by trying each index in turn.
            Case 588 : Return 499
            Case 589 : Return 500
            Case 590 : Return 501
            Case 591 : Return 502
            Case 592 : Return 503
            Case 593 : Return 504
            Case 594 : Return 505
            Case 595 : Return 506
            Case 596 : Return 507
            Case 597 : Return 508
            Case 598 : Return 509
            Case 599 : Return 510
            Case 600 : Return 511
            Case 601 : Return 512
            Case 602 : Return 513
            Case 603 : Return 514
            Case 604 : Return 515
            Case 605 : Return 516
            Case 606 : Return 517
            Case 607 : Return 518
            Case 608 : Return 519
            Case 609 : Return 520
            Case 610 : Return 521
            Case 611 : Return 522
            Case 612 : Return 523
            Case 613 : Return 524
            ' Indexes 614 to 617 give 1092 to 1095, then 618 repeats 96 (also index 111).
            Case 614 : Return 1092
            Case 615 : Return 1093
            Case 616 : Return 1094
            Case 617 : Return 1095
            Case 618 : Return 96
            ' Low run with code = index - 94 (619 gives 525, 711 gives 617).
            Case 619 : Return 525
            Case 620 : Return 526
            Case 621 : Return 527
            Case 622 : Return 528
            Case 623 : Return 529
            Case 624 : Return 530
            Case 625 : Return 531
            Case 626 : Return 532
            Case 627 : Return 533
            Case 628 : Return 534
            Case 629 : Return 535
            Case 630 : Return 536
            Case 631 : Return 537
            Case 632 : Return 538
            Case 633 : Return 539
            Case 634 : Return 540
            Case 635 : Return 541
            Case 636 : Return 542
            Case 637 : Return 543
            Case 638 : Return 544
            Case 639 : Return 545
            Case 640 : Return 546
            Case 641 : Return 547
            Case 642 : Return 548
            Case 643 : Return 549
            Case 644 : Return 550
            Case 645 : Return 551
            Case 646 : Return 552
            Case 647 : Return 553
            Case 648 : Return 554
            Case 649 : Return 555
            Case 650 : Return 556
            Case 651 : Return 557
            Case 652 : Return 558
            Case 653 : Return 559
            Case 654 : Return 560
            Case 655 : Return 561
            Case 656 : Return 562
            Case 657 : Return 563
            Case 658 : Return 564
            Case 659 : Return 565
            Case 660 : Return 566
            Case 661 : Return 567
            Case 662 : Return 568
            Case 663 : Return 569
            Case 664 : Return 570
            Case 665 : Return 571
            Case 666 : Return 572
            Case 667 : Return 573
            Case 668 : Return 574
            Case 669 : Return 575
            Case 670 : Return 576
            Case 671 : Return 577
            Case 672 : Return 578
            Case 673 : Return 579
            Case 674 : Return 580
            Case 675 : Return 581
            Case 676 : Return 582
            Case 677 : Return 583
            Case 678 : Return 584
            Case 679 : Return 585
            Case 680 : Return 586
            Case 681 : Return 587
            Case 682 : Return 588
            Case 683 : Return 589
            Case 684 : Return 590
            Case 685 : Return 591
            Case 686 : Return 592
            Case 687 : Return 593
            Case 688 : Return 594
            Case 689 : Return 595
            Case 690 : Return 596
            Case 691 : Return 597
            Case 692 : Return 598
            Case 693 : Return 599
            Case 694 : Return 600
            Case 695 : Return 601
            Case 696 : Return 602
            Case 697 : Return 603
            Case 698 : Return 604
            Case 699 : Return 605
            Case 700 : Return 606
            Case 701 : Return 607
            Case 702 : Return 608
            Case 703 : Return 609
            Case 704 : Return 610
            Case 705 : Return 611
            Case 706 : Return 612
            Case 707 : Return 613
            Case 708 : Return 614
            Case 709 : Return 615
            Case 710 : Return 616
            Case 711 : Return 617
            ' High block of 23 rows: 712 gives 991, 713 gives 999, 714 gives 1014, and 715 to 734
            ' give 1097 to 1116.
            Case 712 : Return 991
            Case 713 : Return 999
            Case 714 : Return 1014
            Case 715 : Return 1097
            Case 716 : Return 1098
            Case 717 : Return 1099
            Case 718 : Return 1100
            Case 719 : Return 1101
            Case 720 : Return 1102
            Case 721 : Return 1103
            Case 722 : Return 1104
            Case 723 : Return 1105
            Case 724 : Return 1106
            Case 725 : Return 1107
            Case 726 : Return 1108
            Case 727 : Return 1109
            Case 728 : Return 1110
            Case 729 : Return 1111
            Case 730 : Return 1112
            Case 731 : Return 1113
            Case 732 : Return 1114
            Case 733 : Return 1115
            Case 734 : Return 1116
            ' Low run with code = index - 117 (735 gives 618, 764 gives 647).
            Case 735 : Return 618
            Case 736 : Return 619
            Case 737 : Return 620
            Case 738 : Return 621
            Case 739 : Return 622
            Case 740 : Return 623
            Case 741 : Return 624
            Case 742 : Return 625
            Case 743 : Return 626
            Case 744 : Return 627
            Case 745 : Return 628
            Case 746 : Return 629
            Case 747 : Return 630
            Case 748 : Return 631
            Case 749 : Return 632
            Case 750 : Return 633
            Case 751 : Return 634
            Case 752 : Return 635
            Case 753 : Return 636
            Case 754 : Return 637
            Case 755 : Return 638
            Case 756 : Return 639
            Case 757 : Return 640
            Case 758 : Return 641
            Case 759 : Return 642
            Case 760 : Return 643
            Case 761 : Return 644
            Case 762 : Return 645
            Case 763 : Return 646
            Case 764 : Return 647
            ' High block of 5 rows: 765 gives 996, and 766 to 769 give 1117 to 1120.
            Case 765 : Return 996
            Case 766 : Return 1117
            Case 767 : Return 1118
            Case 768 : Return 1119
            Case 769 : Return 1120
            ' Low run with code = index - 122 (770 gives 648, 784 gives 662).
            Case 770 : Return 648
            Case 771 : Return 649
            Case 772 : Return 650
            Case 773 : Return 651
            Case 774 : Return 652
            Case 775 : Return 653
            Case 776 : Return 654
            Case 777 : Return 655
            Case 778 : Return 656
            Case 779 : Return 657
            Case 780 : Return 658
            Case 781 : Return 659
            Case 782 : Return 660
            Case 783 : Return 661
            Case 784 : Return 662
            ' 785 gives 994 and 786 gives 1121.
            Case 785 : Return 994
            Case 786 : Return 1121
            ' Low run with code = index - 124 (787 gives 663, 844 gives 720).
            Case 787 : Return 663
            Case 788 : Return 664
            Case 789 : Return 665
            Case 790 : Return 666
            Case 791 : Return 667
            Case 792 : Return 668
            Case 793 : Return 669
            Case 794 : Return 670
            Case 795 : Return 671
            Case 796 : Return 672
            Case 797 : Return 673
            Case 798 : Return 674
            Case 799 : Return 675
            Case 800 : Return 676
            Case 801 : Return 677
            Case 802 : Return 678
            Case 803 : Return 679
            Case 804 : Return 680
            Case 805 : Return 681
            Case 806 : Return 682
            Case 807 : Return 683
            Case 808 : Return 684
            Case 809 : Return 685
            Case 810 : Return 686
            Case 811 : Return 687
            Case 812 : Return 688
            Case 813 : Return 689
            Case 814 : Return 690
            Case 815 : Return 691
            Case 816 : Return 692
            Case 817 : Return 693
            Case 818 : Return 694
            Case 819 : Return 695
            Case 820 : Return 696
            Case 821 : Return 697
            Case 822 : Return 698
            Case 823 : Return 699
            Case 824 : Return 700
            Case 825 : Return 701
            Case 826 : Return 702
            Case 827 : Return 703
            Case 828 : Return 704
            Case 829 : Return 705
            Case 830 : Return 706
            Case 831 : Return 707
            Case 832 : Return 708
            Case 833 : Return 709
            Case 834 : Return 710
            Case 835 : Return 711
            Case 836 : Return 712
            Case 837 : Return 713
            Case 838 : Return 714
            Case 839 : Return 715
            Case 840 : Return 716
            Case 841 : Return 717
            Case 842 : Return 718
            Case 843 : Return 719
            Case 844 : Return 720
            ' High block of 8 rows: 845 to 850 give 1122 to 1127, 851 gives 992, and 852 gives
            ' 1007.
            Case 845 : Return 1122
            Case 846 : Return 1123
            Case 847 : Return 1124
            Case 848 : Return 1125
            Case 849 : Return 1126
            Case 850 : Return 1127
            Case 851 : Return 992
            Case 852 : Return 1007
            ' Low run with code = index - 132 (853 gives 721, 886 gives 754).
            Case 853 : Return 721
            Case 854 : Return 722
            Case 855 : Return 723
            Case 856 : Return 724
            Case 857 : Return 725
            Case 858 : Return 726
            Case 859 : Return 727
            Case 860 : Return 728
            Case 861 : Return 729
            Case 862 : Return 730
            Case 863 : Return 731
            Case 864 : Return 732
            Case 865 : Return 733
            Case 866 : Return 734
            Case 867 : Return 735
            Case 868 : Return 736
            Case 869 : Return 737
            Case 870 : Return 738
            Case 871 : Return 739
            Case 872 : Return 740
            Case 873 : Return 741
            Case 874 : Return 742
            Case 875 : Return 743
            Case 876 : Return 744
            Case 877 : Return 745
            Case 878 : Return 746
            Case 879 : Return 747
            Case 880 : Return 748
            Case 881 : Return 749
            Case 882 : Return 750
            Case 883 : Return 751
            Case 884 : Return 752
            Case 885 : Return 753
            Case 886 : Return 754
            ' High block of 8 rows: 887 gives 1011, and 888 to 894 give 1128 to 1134.
            Case 887 : Return 1011
            Case 888 : Return 1128
            Case 889 : Return 1129
            Case 890 : Return 1130
            Case 891 : Return 1131
            Case 892 : Return 1132
            Case 893 : Return 1133
            Case 894 : Return 1134
            ' Low run with code = index - 140 (895 gives 755, 995 gives 855).
            Case 895 : Return 755
            Case 896 : Return 756
            Case 897 : Return 757
            Case 898 : Return 758
            Case 899 : Return 759
            Case 900 : Return 760
            Case 901 : Return 761
            Case 902 : Return 762
            Case 903 : Return 763
            Case 904 : Return 764
            Case 905 : Return 765
            Case 906 : Return 766
            Case 907 : Return 767
            Case 908 : Return 768
            Case 909 : Return 769
            Case 910 : Return 770
            Case 911 : Return 771
            Case 912 : Return 772
            Case 913 : Return 773
            Case 914 : Return 774
            Case 915 : Return 775
            Case 916 : Return 776
            Case 917 : Return 777
            Case 918 : Return 778
            Case 919 : Return 779
            Case 920 : Return 780
            Case 921 : Return 781
            Case 922 : Return 782
            Case 923 : Return 783
            Case 924 : Return 784
            Case 925 : Return 785
            Case 926 : Return 786
            Case 927 : Return 787
            Case 928 : Return 788
            Case 929 : Return 789
            Case 930 : Return 790
            Case 931 : Return 791
            Case 932 : Return 792
            Case 933 : Return 793
            Case 934 : Return 794
            Case 935 : Return 795
            Case 936 : Return 796
            Case 937 : Return 797
            Case 938 : Return 798
            Case 939 : Return 799
            ' A low run's offset follows from the rows above it: code = index + 1 - (number of
            ' rows above that return a high or repeated code). Here 940 + 1 - 800 = 141 such rows
            ' lie above index 940, which gives this run its offset of -140.
            Case 940 : Return 800
            Case 941 : Return 801
            Case 942 : Return 802
            Case 943 : Return 803
            Case 944 : Return 804
            Case 945 : Return 805
            Case 946 : Return 806
            Case 947 : Return 807
            Case 948 : Return 808
            Case 949 : Return 809
            Case 950 : Return 810
            Case 951 : Return 811
            Case 952 : Return 812
            Case 953 : Return 813
            Case 954 : Return 814
            Case 955 : Return 815
            Case 956 : Return 816
            Case 957 : Return 817
            Case 958 : Return 818
            Case 959 : Return 819
            Case 960 : Return 820
            Case 961 : Return 821
            Case 962 : Return 822
            Case 963 : Return 823
            Case 964 : Return 824
            Case 965 : Return 825
            Case 966 : Return 826
            Case 967 : Return 827
            Case 968 : Return 828
            Case 969 : Return 829
            Case 970 : Return 830
            Case 971 : Return 831
            Case 972 : Return 832
            Case 973 : Return 833
            Case 974 : Return 834
            Case 975 : Return 835
            Case 976 : Return 836
            Case 977 : Return 837
            Case 978 : Return 838
            Case 979 : Return 839
            Case 980 : Return 840
            Case 981 : Return 841
            Case 982 : Return 842
            Case 983 : Return 843
            Case 984 : Return 844
            Case 985 : Return 845
            Case 986 : Return 846
            Case 987 : Return 847
            Case 988 : Return 848
            Case 989 : Return 849
            Case 990 : Return 850
            Case 991 : Return 851
            Case 992 : Return 852
            Case 993 : Return 853
            Case 994 : Return 854
            Case 995 : Return 855
            ' High block of 14 rows: 996 gives 993, 997 gives 1013, 998 gives 1015, and 999 to
            ' 1009 give 1135 to 1145.
            Case 996 : Return 993
            Case 997 : Return 1013
            Case 998 : Return 1015
            Case 999 : Return 1135
            Case 1000 : Return 1136
            Case 1001 : Return 1137
            Case 1002 : Return 1138
            Case 1003 : Return 1139
            Case 1004 : Return 1140
            Case 1005 : Return 1141
            Case 1006 : Return 1142
            Case 1007 : Return 1143
            Case 1008 : Return 1144
            Case 1009 : Return 1145
            ' Low run with code = index - 154 (1010 gives 856, 1049 gives 895).
            Case 1010 : Return 856
            Case 1011 : Return 857
            Case 1012 : Return 858
            Case 1013 : Return 859
            Case 1014 : Return 860
            Case 1015 : Return 861
            Case 1016 : Return 862
            Case 1017 : Return 863
            Case 1018 : Return 864
            Case 1019 : Return 865
            Case 1020 : Return 866
            Case 1021 : Return 867
            Case 1022 : Return 868
            Case 1023 : Return 869
            Case 1024 : Return 870
            Case 1025 : Return 871
            Case 1026 : Return 872
            Case 1027 : Return 873
            Case 1028 : Return 874
            Case 1029 : Return 875
            Case 1030 : Return 876
            Case 1031 : Return 877
            Case 1032 : Return 878
            Case 1033 : Return 879
            Case 1034 : Return 880
            Case 1035 : Return 881
            Case 1036 : Return 882
            Case 1037 : Return 883
            Case 1038 : Return 884
            Case 1039 : Return 885
            Case 1040 : Return 886
            Case 1041 : Return 887
            Case 1042 : Return 888
            Case 1043 : Return 889
            Case 1044 : Return 890
            Case 1045 : Return 891
            Case 1046 : Return 892
            Case 1047 : Return 893
            Case 1048 : Return 894
            Case 1049 : Return 895
            ' 1050 and 1051 give 1146 and 1147, shifting the next low rows to index - 156.
            Case 1050 : Return 1146
            Case 1051 : Return 1147
            Case 1052 : Return 896
            Case 1053 : Return 897
            ' Repeats 148 (also index 176) in the middle of a low run. From here the offset
            ' becomes index - 157 (1055 gives 898, 1077 gives 920).
            Case 1054 : Return 148
            ' The repeated 148 row counts like a high row. Above index 1052 there are 1053 - 896 =
            ' 157 extra rows, and above index 1055 there are 1056 - 898 = 158.
            Case 1055 : Return 898
            Case 1056 : Return 899
            Case 1057 : Return 900
            Case 1058 : Return 901
            Case 1059 : Return 902
            Case 1060 : Return 903
            Case 1061 : Return 904
            Case 1062 : Return 905
            Case 1063 : Return 906
            Case 1064 : Return 907
            Case 1065 : Return 908
            Case 1066 : Return 909
            Case 1067 : Return 910
            Case 1068 : Return 911
            Case 1069 : Return 912
            Case 1070 : Return 913
            Case 1071 : Return 914
            Case 1072 : Return 915
            Case 1073 : Return 916
            Case 1074 : Return 917
            Case 1075 : Return 918
            Case 1076 : Return 919
            Case 1077 : Return 920
            ' High block of 3 rows: 1078 gives 1003, and 1079 and 1080 give 1149 and 1150.
            Case 1078 : Return 1003
            Case 1079 : Return 1149
            Case 1080 : Return 1150
            ' Low run with code = index - 160 (1081 gives 921, 1128 gives 968).
            Case 1081 : Return 921
            Case 1082 : Return 922
            Case 1083 : Return 923
            Case 1084 : Return 924
            Case 1085 : Return 925
            Case 1086 : Return 926
            Case 1087 : Return 927
            Case 1088 : Return 928
            Case 1089 : Return 929
            Case 1090 : Return 930
            Case 1091 : Return 931
            Case 1092 : Return 932
            Case 1093 : Return 933
            Case 1094 : Return 934
            Case 1095 : Return 935
            Case 1096 : Return 936
            Case 1097 : Return 937
            Case 1098 : Return 938
            Case 1099 : Return 939
            Case 1100 : Return 940
            Case 1101 : Return 941
            Case 1102 : Return 942
            Case 1103 : Return 943
            Case 1104 : Return 944
            Case 1105 : Return 945
            Case 1106 : Return 946
            Case 1107 : Return 947
            Case 1108 : Return 948
            Case 1109 : Return 949
            Case 1110 : Return 950
            Case 1111 : Return 951
            Case 1112 : Return 952
            Case 1113 : Return 953
            Case 1114 : Return 954
            Case 1115 : Return 955
            Case 1116 : Return 956
            Case 1117 : Return 957
            Case 1118 : Return 958
            Case 1119 : Return 959
            Case 1120 : Return 960
            Case 1121 : Return 961
            Case 1122 : Return 962
            Case 1123 : Return 963
            Case 1124 : Return 964
            Case 1125 : Return 965
            Case 1126 : Return 966
            Case 1127 : Return 967
            Case 1128 : Return 968
            ' High block of 6 rows: 1129 gives 1004, and 1130 to 1134 give 1151 to 1155.
            Case 1129 : Return 1004
            Case 1130 : Return 1151
            Case 1131 : Return 1152
            Case 1132 : Return 1153
            Case 1133 : Return 1154
            Case 1134 : Return 1155
            ' Last low run, with code = index - 166 (1135 gives 969, 1153 gives 987). It ends the
            ' 1 to 987 sequence.
            Case 1135 : Return 969
            Case 1136 : Return 970
            Case 1137 : Return 971
            Case 1138 : Return 972
            Case 1139 : Return 973
            Case 1140 : Return 974
            Case 1141 : Return 975
            Case 1142 : Return 976
            Case 1143 : Return 977
            Case 1144 : Return 978
            Case 1145 : Return 979
            Case 1146 : Return 980
            Case 1147 : Return 981
            Case 1148 : Return 982
            Case 1149 : Return 983
            Case 1150 : Return 984
            Case 1151 : Return 985
            Case 1152 : Return 986
            Case 1153 : Return 987
            ' 1154 and 1155 give 1156 and 1157, the highest codes below 65535.
            Case 1154 : Return 1156
            ' The listed rows, 0 to 1156, number 1157. Of these, 987 give the distinct codes 1 to
            ' 987 and 11 repeat one of those codes. The other 159 give 988 or above, counting the
            ' 65535 row.
            Case 1155 : Return 1157
            ' The last listed row returns 65535, the largest value a UShort holds and the only
            ' code outside 1 to 1157. Any caller that does arithmetic on the result must not add
            ' to it.
            Case 1156 : Return 65535
            ' Any index not listed, whether -1 for no selection or an item beyond 1156, returns 0.
            ' No listed row ever yields 0, so callers can tell an unmapped pick from a mapped one.
            ' An item added to the list without a matching Case here is stored as 0.
            Case Else
                Return 0
        End Select

    End Function

    ''' <summary>
    ''' Paths and settings read from bats.xml when frmMain loads, shared by frmMain, frmSettings and
    ''' the functions below. strAppPath and strCricket07 end with a backslash.
    ''' </summary>
    Public strAppPath As String
    ''' <summary>
    ''' Game folder. Files inside it are addressed by plain concatenation, as in strCricket07 &amp;
    ''' "data\data.gob" in BIGtoDDS, which relies on the trailing backslash.
    ''' </summary>
    Public strCricket07 As String
    ''' <summary>
    ''' Path of the impbig executable that BIGtoDDS runs through Shell. It is wrapped in quotes
    ''' there, so a path containing spaces stays one argument.
    ''' </summary>
    Public strImpBig As String
    Public blnPreview As Boolean
    Public blnshowovers As Boolean

    ' Stored abilities are 6-bit values, 0 to 63; the sliders show them as 0 to 100.
    Public Function scaleup(ByVal raw As Double) As Integer
        ' Maps 0 to 63 onto 0 to 100. Raw 32 gives 3200 / 63 = 50.79, which rounds to 51, and raw
        ' 63 gives exactly 100. Min caps anything above 63, so raw 64 (101.59, rounded to 102)
        ' still shows 100. No raw value lands on a .5 midpoint: that would need 200 * raw, which
        ' is even, to equal 63 times an odd number, which is odd. The rounding mode therefore
        ' never matters here.
        Return Min(100, CInt(Round(raw * 100 / 63)))
    End Function

    Public Function scaledown(ByVal shown As Double) As Integer
        ' Works as the inverse of scaleup but is not clamped: 100 gives 63, and inputs above 100
        ' give more than 63. Math.Round sends a .5 to the even integer, so 50 gives 31.5 and then
        ' 32. For every raw value from 0 to 63, scaledown(scaleup(raw)) returns raw. The reason is
        ' that scaleup's rounding error of at most 0.5 shrinks to at most 0.315 after multiplying
        ' by 0.63; for example, 32 goes to 51 and back to 32.13, which rounds to 32.
        Return CInt(Round(shown * 63 / 100))
    End Function

    Public Function Dec2Bin(ByVal value As Integer) As String
        ' Gives the shortest binary form, without leading zeros: 5 gives "101" and 0 gives "0". A
        ' caller that needs a fixed number of bits, such as a 6-bit ability, has to pad the result
        ' itself. A negative value comes back as all 32 digits of its two's complement form.
        Return Convert.ToString(value, 2)
    End Function

    Public Function Bin2Dec(ByVal bits As String) As Integer
        ' Reads a base-2 string. "101" gives 5, and so does "000101", so leading zeros do no harm.
        ' A 32-digit string whose first digit is 1 comes back negative, mirroring Dec2Bin. Any
        ' character other than 0 or 1 throws FormatException.
        Return Convert.ToInt32(bits, 2)
    End Function

    Public Function TrimPlayerName(ByVal name As String) As String
        ' Only NUL characters at the end are removed: "Lee" followed by five NULs gives "Lee".
        ' Trailing spaces, leading NULs and NULs between letters all stay.
        Return name.TrimEnd(ControlChars.NullChar)
    End Function

    ' Selects the first row that commentarynamestosave_module maps to the stored code, or none.
    Public Sub commentarynames_module(ByVal code As UShort)
        Dim i As Integer
        ' The forward table is the only code-to-row mapping, so the search reuses it: it selects
        ' each index in turn and asks the table for that row's code. Setting SelectedIndex to a
        ' new value raises the combo box's SelectedIndexChanged event. Any handler on that event
        ' therefore runs for every row tried, up to the whole list.
        For i = 0 To frmMain.cbocommentary.Items.Count - 1
            frmMain.cbocommentary.SelectedIndex = i
            ' The first match wins, which settles the repeated codes: 45 selects index 60 and
            ' never 238, and 148 selects 176 rather than 1054. Code 0 matches only a row the table
            ' does not list, so with 1157 items or fewer the search finds nothing for it.
            If commentarynamestosave_module() = code Then Exit Sub
        Next
        ' Reached when no row matched, which includes an empty list. Setting -1 leaves the box
        ' with no selection, and commentarynamestosave_module maps that back to 0.
        frmMain.cbocommentary.SelectedIndex = -1
    End Sub

    ' Names the deliveries of a stored bowling type (0 Leg Spin ... 9 Right Fast) beside the
    ' eight delivery checkboxes, which are the bits of byte +352 from bit 0 up.
    Public Sub bowlingabilitiestoshow_module(ByVal bowltype As Integer)
        Dim names() As String
        ' The delivery names follow the stored type in two pairs and one group: 0 and 1 share the
        ' leg-spin list, 2 and 3 share the off-spin list, and 4 to 9 share the pace list.
        Select Case bowltype
            Case 0, 1
                names = New String() {"Leg Break", "Googly", "Flipper", "Top Spinner", "Slider", "Quicker Ball", "Flighted Ball", "Drifter"}
            Case 2, 3
                names = New String() {"Off Break", "Arm Ball", "Doosra", "Top Spinner", "Floater", "Quicker Ball", "Flighted Ball", "Carrom Ball"}
            Case 4 To 9
                names = New String() {"Inswinger", "Outswinger", "Leg Cutter", "Off Cutter", "Bouncer", "Yorker", "Slower Ball", "Beamer"}
            ' Any other value, such as -1 or 10, blanks all eight labels, so names from an earlier
            ' type never stay on screen.
            Case Else
                names = New String() {"", "", "", "", "", "", "", ""}
        End Select
        With frmMain
            ' names(k) labels checkbox k + 1, which is bit k of the stored byte. For type 6, for
            ' example, bit 4 (value 16) sits beside "Bouncer".
            .lblbowldelivery1.Text = names(0)
            .lblbowldelivery2.Text = names(1)
            .lblbowldelivery3.Text = names(2)
            .lblbowldelivery4.Text = names(3)
            .lblbowldelivery5.Text = names(4)
            .lblbowldelivery6.Text = names(5)
            .lblbowldelivery7.Text = names(6)
            .lblbowldelivery8.Text = names(7)
        End With
    End Sub

    ' The generic faces are blocks of face numbers from 41000: 31 white, 24 asian, 16 dark.
    Public Sub getwhiteface(ByVal n As Integer)
        ' n counts from 0 within its block, so white faces are 41000 to 41030 for n from 0 to 30.
        ' None of these three subs checks n, so n = 31 here gives 41031, the first asian face.
        ' Assigning a NumericUpDown Value outside its Minimum and Maximum throws
        ' ArgumentOutOfRangeException.
        frmMain.updFace.Value = 41000 + n
    End Sub

    Public Sub getasianface(ByVal n As Integer)
        ' 41031 = 41000 + 31, the first number after the white block. n from 0 to 23 gives 41031
        ' to 41054.
        frmMain.updFace.Value = 41031 + n
    End Sub

    Public Sub getdarkface(ByVal n As Integer)
        ' 41055 = 41031 + 24, the first number after the asian block. n from 0 to 15 gives 41055
        ' to 41070.
        frmMain.updFace.Value = 41055 + n
    End Sub

    ' Deletes the files the face and bat previews leave in the exe's folder.
    Public Sub RemoveTemporaryFiles(ByVal faces As Boolean, ByVal bats As Boolean)
        Dim f As String
        ' The two flags act independently, and with both False nothing is touched. face.big and
        ' face.dds are the files BIGtoDDS writes into the exe's folder, and bat.dds is the file
        ' FSHtoDDS writes.
        If faces Then
            For Each f In New String() {"face.png", "face.dds", "face.big"}
                ' Only files that exist are deleted, so the call suits any mix left behind. One
                ' such mix is face.dds with no face.big, which occurs when BIGtoDDS found the .big
                ' loose in the game folder.
                If IO.File.Exists(strAppPath & f) Then IO.File.Delete(strAppPath & f)
            Next
        End If
        If bats Then
            For Each f In New String() {"bat.png", "bat.dds"}
                If IO.File.Exists(strAppPath & f) Then IO.File.Delete(strAppPath & f)
            Next
        End If
    End Sub

    ' Takes the face .big out of data\data.gob when it is not loose in the game folder, then its
    ' DDS picture out of the .big, both with impbig. Returns the DDS path, or "".
    Public Function BIGtoDDS(ByVal faceFile As String) As String
        ' faceFile is a path relative to the game folder. It serves both as the loose file to look
        ' for and as the entry name passed to impbig when the file has to come out of data.gob.
        Dim bigFile As String = strCricket07 & faceFile
        Dim ddsFile As String = strAppPath & "face.dds"
        ' entry stays empty unless a .dds name turns up in the directory, and that empty value is
        ' what the check after the loop tests.
        Dim entry As String = ""
        ' A loose file in the game folder wins, so data.gob is opened only when no such file
        ' exists.
        If Not IO.File.Exists(bigFile) Then
            bigFile = strAppPath & "face.big"
            ' Every path is wrapped in doubled quotes so that spaces survive on the command line,
            ' giving impbig the form /e archive entry target. Shell's third argument, True, waits
            ' for impbig to exit, so the File.Exists check below sees the finished output.
            Shell("""" & strImpBig & """ /e """ & strCricket07 & "data\data.gob"" """ & faceFile & """ """ & bigFile & """", AppWinStyle.MinimizedNoFocus, True)
            ' If no .big exists after the extraction, impbig did not produce it. The empty string
            ' tells the caller there is no picture.
            If Not IO.File.Exists(bigFile) Then Return ""
        End If
        ' A BIG archive lists its entries from byte 16: big-endian offset and size, then the
        ' NUL-terminated name; the entry count is big-endian at byte 8.
        Dim br As New IO.BinaryReader(IO.File.OpenRead(bigFile), Text.Encoding.ASCII)
        ' Only the entry count and the directory are read. The seeks skip bytes 0 to 7 and bytes
        ' 12 to 15.
        br.BaseStream.Seek(8, IO.SeekOrigin.Begin)
        ' The four bytes are combined most significant first: 00 00 00 03 gives 3, and 00 00 01 02
        ' gives 256 + 2 = 258.
        Dim count As Integer = br.ReadByte() * 16777216 + br.ReadByte() * 65536 + br.ReadByte() * 256 + br.ReadByte()
        br.BaseStream.Seek(16, IO.SeekOrigin.Begin)
        Dim i As Integer
        ' A count of 0 skips the loop and leaves entry empty, so the function returns "" below.
        For i = 1 To count
            ' These 8 bytes are the entry's offset and size, which this search does not use. Only
            ' the name is passed on to impbig.
            br.ReadBytes(8)
            Dim name As String = ""
            ' With the ASCII encoding each ReadChar consumes one byte. The name is therefore read
            ' a byte at a time up to its NUL, which leaves the stream at the next entry's offset
            ' field.
            Dim c As Char = br.ReadChar()
            While c <> ControlChars.NullChar
                name &= c
                c = br.ReadChar()
            End While
            ' The match ignores case, so "Face.DDS" counts. The first .dds entry in directory
            ' order is taken even if the archive holds more than one.
            If name.ToLower.EndsWith(".dds") Then entry = name : Exit For
        Next
        ' Closing the reader also closes the file stream it wraps, which releases the .big before
        ' the second extraction runs.
        br.Close()
        If entry = "" Then Return ""
        ' The second extraction uses the same quoting and waiting as the first. It copies the DDS
        ' entry out of the .big into face.dds in the exe's folder.
        Shell("""" & strImpBig & """ /e """ & bigFile & """ """ & entry & """ """ & ddsFile & """", AppWinStyle.MinimizedNoFocus, True)
        If IO.File.Exists(ddsFile) Then Return ddsFile
        Return ""
    End Function

    ' Writes the first picture of the bat's .fsh (DXT1, DXT3 or 32-bit ARGB) as bat.dds in the
    ' exe's folder and returns its path, or "".
    Public Function FSHtoDDS(ByVal fshFile As String) As String
        ' The output name is fixed, so each call that passes the checks below replaces the bat.dds
        ' from the previous call. RemoveTemporaryFiles deletes it along with bat.png.
        Dim ddsFile As String = strAppPath & "bat.dds"
        ' fshFile is relative to the game folder. A missing file returns "" before anything is
        ' read or written.
        If Not IO.File.Exists(strCricket07 & fshFile) Then Return ""
        Dim fsh() As Byte = IO.File.ReadAllBytes(strCricket07 & fshFile)
        ' 40 = 16 (file header) + 8 (first directory entry) + 16 (picture header), the smallest
        ' layout that holds those three pieces with no pixels at all. Every valid file starts with
        ' "SHPI".
        If fsh.Length < 40 OrElse Text.Encoding.ASCII.GetString(fsh, 0, 4) <> "SHPI" Then Return ""
        ' The first directory entry (4-byte name, 4-byte offset) follows the 16-byte header; the
        ' picture's own 16-byte header holds its format code, width and height.
        Dim pos As Integer = BitConverter.ToInt32(fsh, 20)
        ' Width and height are little-endian 16-bit values at bytes 4 and 6 of the picture header.
        ' A 256 by 128 picture stores them as 00 01 and 80 00.
        Dim width As Integer = BitConverter.ToUInt16(fsh, pos + 4)
        Dim height As Integer = BitConverter.ToUInt16(fsh, pos + 6)
        Dim fourcc As String = ""
        Dim size As Integer
        ' The picture header's first byte selects the format. Any other value returns "" before
        ' bat.dds is created, so an earlier bat.dds is left as it was.
        Select Case fsh(pos)
            Case &H60
                ' DXT1 stores each 4 by 4 block in 8 bytes, so 256 by 256 gives 64 * 64 * 8 =
                ' 32768. Sides that are not multiples of 4 round up (6 pixels make 2 blocks), and
                ' Max keeps at least one block per side.
                fourcc = "DXT1" : size = Max(1, (width + 3) \ 4) * Max(1, (height + 3) \ 4) * 8
            Case &H61
                ' DXT3 uses 16-byte blocks, so 256 by 256 gives 64 * 64 * 16 = 65536.
                fourcc = "DXT3" : size = Max(1, (width + 3) \ 4) * Max(1, (height + 3) \ 4) * 16
            Case &H7D
                ' Uncompressed data takes 4 bytes per pixel, so 128 by 64 gives 32768. fourcc
                ' stays empty, which selects the RGB branches below.
                size = width * height * 4
            Case Else
                Return ""
        End Select
        ' The pixel data starts right after the 16-byte picture header and must fit inside the
        ' file. A shorter file returns "" without creating bat.dds.
        If pos + 16 + size > fsh.Length Then Return ""
        ' From here the DDS header is written field by field, each number as a 4-byte
        ' little-endian integer. With the magic it comes to 128 bytes, followed by the pixel bytes
        ' copied unchanged.
        Dim bw As New IO.BinaryWriter(IO.File.Create(ddsFile), Text.Encoding.ASCII)
        bw.Write("DDS ".ToCharArray)
        ' 124 is the size of the DDS header that follows the "DDS " magic.
        bw.Write(124)
        ' These are DDS header flags. &H100F marks caps, height, width, pitch and pixel format as
        ' valid for the uncompressed case; &H81007 replaces pitch with linear size, which
        ' compressed formats use.
        bw.Write(IIf(fourcc = "", &H100F, &H81007))
        bw.Write(height)
        bw.Write(width)
        ' This field holds pitch or linear size. For 32-bit data it is the number of bytes in one
        ' row, so 128 wide gives 512. For DXT it is the byte size of the whole image, computed
        ' above.
        bw.Write(IIf(fourcc = "", width * 4, size))
        ' 52 zero bytes cover the depth, the mipmap count and the eleven reserved fields (13
        ' fields of 4 bytes), so the file describes a single image level.
        bw.Write(New Byte(51) {})
        ' The pixel format block begins here. 32 is its own size in bytes, and each branch below
        ' writes the remaining 28.
        bw.Write(32)
        If fourcc = "" Then
            ' &H41 combines the alpha-pixels and RGB flags. The fourcc field that follows is 0 and
            ' the bit count is 32.
            bw.Write(&H41)
            bw.Write(0)
            bw.Write(32)
            ' These are channel masks on a 32-bit little-endian value, so each pixel's four bytes
            ' in the file are read as blue, green, red, then alpha.
            bw.Write(&HFF0000)
            bw.Write(&HFF00)
            bw.Write(&HFF)
            bw.Write(&HFF000000)
        Else
            ' &H4 says that only the fourcc is meaningful. The 20 zero bytes fill the bit count
            ' and the four masks.
            bw.Write(&H4)
            bw.Write(fourcc.ToCharArray)
            bw.Write(New Byte(19) {})
        End If
        ' &H1000 is the texture caps flag. The 16 zero bytes are the other three caps fields and
        ' the last reserved field.
        bw.Write(&H1000)
        bw.Write(New Byte(15) {})
        ' Exactly size bytes are copied from just after the picture header, the range the bounds
        ' check above confirmed.
        bw.Write(fsh, pos + 16, size)
        ' Closing the writer flushes and closes the file before its path is returned, so a loader
        ' reading bat.dds sees the complete file.
        bw.Close()
        Return ddsFile
    End Function

    ''' <summary>
    ''' Only three formats are named. Their values are FreeImage's own format numbers, because they
    ''' pass unchanged to the native calls below.
    ''' </summary>
    Public Enum FREE_IMAGE_FORMAT
        FIF_BMP = 0
        FIF_PNG = 13
        FIF_DDS = 24
    End Enum

    ' The FreeImage library; the app config maps the name to the system's libfreeimage.
    Private Declare Function FreeImageLoad Lib "FreeImage" Alias "FreeImage_Load" (ByVal fif As FREE_IMAGE_FORMAT, ByVal filename As String, ByVal flags As Integer) As IntPtr
    ''' <summary>
    ''' FreeImage_Save reports success as a nonzero result and failure as 0.
    ''' </summary>
    Private Declare Function FreeImageSave Lib "FreeImage" Alias "FreeImage_Save" (ByVal fif As FREE_IMAGE_FORMAT, ByVal dib As IntPtr, ByVal filename As String, ByVal flags As Integer) As Integer
    ''' <summary>
    ''' Frees a bitmap handle from FreeImage_Load. Each handle that load returns has to be passed
    ''' here once, because its memory belongs to the native library, not to the .NET garbage
    ''' collector. It takes no path, so it is declared public directly.
    ''' </summary>
    Public Declare Sub FreeImage_Unload Lib "FreeImage" (ByVal dib As IntPtr)

    ' FreeImage opens the files itself, so the paths get the separator that every system reads.
    Public Function FreeImage_Load(ByVal fif As FREE_IMAGE_FORMAT, ByVal filename As String, ByVal flags As Integer) As IntPtr
        ' Returns FreeImage's bitmap handle, or IntPtr.Zero when loading fails. A path such as
        ' "C:\Game\face.dds" reaches the library as "C:/Game/face.dds", passed as an ANSI string
        ' because the Declare names neither Unicode nor Auto.
        Return FreeImageLoad(fif, filename.Replace("\", "/"), flags)
    End Function

    Public Function FreeImage_Save(ByVal fif As FREE_IMAGE_FORMAT, ByVal dib As IntPtr, ByVal filename As String, ByVal flags As Integer) As Integer
        ' The private aliased declares let these wrappers keep the library's own names while
        ' converting the path first. The dib passed in is not freed here.
        Return FreeImageSave(fif, dib, filename.Replace("\", "/"), flags)
    End Function

End Module
