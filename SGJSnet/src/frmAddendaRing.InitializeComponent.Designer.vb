Partial Class frmAddendaRing
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows 窗体设计器生成的代码 "

	'注意:   Windows 窗体设计器需要该过程。
	'可以使用 Windows 窗体设计器修改它。   不要使
	'使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Combo1 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me._Frame1_3 = New System.Windows.Forms.GroupBox
        Me._lblTitle_75 = New System.Windows.Forms.Label
        Me._lblTitle_74 = New System.Windows.Forms.Label
        Me._lblTitle_73 = New System.Windows.Forms.Label
        Me._lblTitle_72 = New System.Windows.Forms.Label
        Me._lblTitle_71 = New System.Windows.Forms.Label
        Me._lblTitle_70 = New System.Windows.Forms.Label
        Me._lblTitle_69 = New System.Windows.Forms.Label
        Me._lblTitle_68 = New System.Windows.Forms.Label
        Me._lblTitle_67 = New System.Windows.Forms.Label
        Me._lblTitle_66 = New System.Windows.Forms.Label
        Me._Line6_30 = New System.Windows.Forms.Label
        Me._Line6_29 = New System.Windows.Forms.Label
        Me._Line6_28 = New System.Windows.Forms.Label
        Me._Line6_27 = New System.Windows.Forms.Label
        Me._Line5_31 = New System.Windows.Forms.Label
        Me._Line5_30 = New System.Windows.Forms.Label
        Me._Line5_29 = New System.Windows.Forms.Label
        Me._lblTitle_65 = New System.Windows.Forms.Label
        Me._Label1_21 = New System.Windows.Forms.Label
        Me._Label1_20 = New System.Windows.Forms.Label
        Me._l_6 = New System.Windows.Forms.Label
        Me._Line5_28 = New System.Windows.Forms.Label
        Me._Line5_27 = New System.Windows.Forms.Label
        Me._Line5_26 = New System.Windows.Forms.Label
        Me._LabValue1_629 = New System.Windows.Forms.Label
        Me._LabValue1_628 = New System.Windows.Forms.Label
        Me._LabValue1_627 = New System.Windows.Forms.Label
        Me._LabValue1_626 = New System.Windows.Forms.Label
        Me._LabValue1_625 = New System.Windows.Forms.Label
        Me._LabValue1_624 = New System.Windows.Forms.Label
        Me._LabValue1_623 = New System.Windows.Forms.Label
        Me._LabValue1_622 = New System.Windows.Forms.Label
        Me._LabValue1_621 = New System.Windows.Forms.Label
        Me._LabValue1_620 = New System.Windows.Forms.Label
        Me._LabValue1_619 = New System.Windows.Forms.Label
        Me._LabValue1_618 = New System.Windows.Forms.Label
        Me._LabValue1_617 = New System.Windows.Forms.Label
        Me._LabValue1_616 = New System.Windows.Forms.Label
        Me._LabValue1_615 = New System.Windows.Forms.Label
        Me._LabValue1_614 = New System.Windows.Forms.Label
        Me._LabValue1_613 = New System.Windows.Forms.Label
        Me._LabValue1_612 = New System.Windows.Forms.Label
        Me._LabValue1_611 = New System.Windows.Forms.Label
        Me._LabValue1_610 = New System.Windows.Forms.Label
        Me._LabValue1_609 = New System.Windows.Forms.Label
        Me._LabValue1_608 = New System.Windows.Forms.Label
        Me._LabValue1_607 = New System.Windows.Forms.Label
        Me._LabValue1_606 = New System.Windows.Forms.Label
        Me._LabValue1_605 = New System.Windows.Forms.Label
        Me._LabValue1_604 = New System.Windows.Forms.Label
        Me._LabValue1_603 = New System.Windows.Forms.Label
        Me._LabValue1_602 = New System.Windows.Forms.Label
        Me._LabValue1_601 = New System.Windows.Forms.Label
        Me._LabValue1_600 = New System.Windows.Forms.Label
        Me._LabValue1_599 = New System.Windows.Forms.Label
        Me._LabValue1_598 = New System.Windows.Forms.Label
        Me._LabValue1_597 = New System.Windows.Forms.Label
        Me._LabValue1_596 = New System.Windows.Forms.Label
        Me._LabValue1_595 = New System.Windows.Forms.Label
        Me._LabValue1_594 = New System.Windows.Forms.Label
        Me._LabValue1_593 = New System.Windows.Forms.Label
        Me._LabValue1_592 = New System.Windows.Forms.Label
        Me._LabValue1_591 = New System.Windows.Forms.Label
        Me._LabValue1_590 = New System.Windows.Forms.Label
        Me._LabValue1_589 = New System.Windows.Forms.Label
        Me._LabValue1_588 = New System.Windows.Forms.Label
        Me._LabValue1_587 = New System.Windows.Forms.Label
        Me._LabValue1_586 = New System.Windows.Forms.Label
        Me._LabValue1_585 = New System.Windows.Forms.Label
        Me._LabValue1_584 = New System.Windows.Forms.Label
        Me._LabValue1_583 = New System.Windows.Forms.Label
        Me._LabValue1_582 = New System.Windows.Forms.Label
        Me._LabValue1_581 = New System.Windows.Forms.Label
        Me._LabValue1_580 = New System.Windows.Forms.Label
        Me._LabValue1_579 = New System.Windows.Forms.Label
        Me._LabValue1_578 = New System.Windows.Forms.Label
        Me._LabValue1_577 = New System.Windows.Forms.Label
        Me._LabValue1_576 = New System.Windows.Forms.Label
        Me._LabValue1_575 = New System.Windows.Forms.Label
        Me._LabValue1_574 = New System.Windows.Forms.Label
        Me._LabValue1_573 = New System.Windows.Forms.Label
        Me._LabValue1_572 = New System.Windows.Forms.Label
        Me._LabValue1_571 = New System.Windows.Forms.Label
        Me._LabValue1_570 = New System.Windows.Forms.Label
        Me._LabValue1_569 = New System.Windows.Forms.Label
        Me._LabValue1_568 = New System.Windows.Forms.Label
        Me._LabValue1_567 = New System.Windows.Forms.Label
        Me._LabValue1_566 = New System.Windows.Forms.Label
        Me._LabValue1_565 = New System.Windows.Forms.Label
        Me._LabValue1_564 = New System.Windows.Forms.Label
        Me._LabValue1_563 = New System.Windows.Forms.Label
        Me._LabValue1_562 = New System.Windows.Forms.Label
        Me._LabValue1_561 = New System.Windows.Forms.Label
        Me._LabValue1_560 = New System.Windows.Forms.Label
        Me._LabValue1_559 = New System.Windows.Forms.Label
        Me._LabValue1_558 = New System.Windows.Forms.Label
        Me._LabValue1_557 = New System.Windows.Forms.Label
        Me._LabValue1_556 = New System.Windows.Forms.Label
        Me._LabValue1_555 = New System.Windows.Forms.Label
        Me._LabValue1_554 = New System.Windows.Forms.Label
        Me._LabValue1_553 = New System.Windows.Forms.Label
        Me._LabValue1_552 = New System.Windows.Forms.Label
        Me._LabValue1_551 = New System.Windows.Forms.Label
        Me._LabValue1_550 = New System.Windows.Forms.Label
        Me._LabValue1_549 = New System.Windows.Forms.Label
        Me._LabValue1_548 = New System.Windows.Forms.Label
        Me._LabValue1_547 = New System.Windows.Forms.Label
        Me._LabValue1_546 = New System.Windows.Forms.Label
        Me._LabValue1_545 = New System.Windows.Forms.Label
        Me._LabValue1_544 = New System.Windows.Forms.Label
        Me._LabValue1_543 = New System.Windows.Forms.Label
        Me._LabValue1_542 = New System.Windows.Forms.Label
        Me._LabValue1_541 = New System.Windows.Forms.Label
        Me._LabValue1_540 = New System.Windows.Forms.Label
        Me._LabValue1_539 = New System.Windows.Forms.Label
        Me._LabValue1_538 = New System.Windows.Forms.Label
        Me._LabValue1_537 = New System.Windows.Forms.Label
        Me._LabValue1_536 = New System.Windows.Forms.Label
        Me._LabValue1_535 = New System.Windows.Forms.Label
        Me._LabValue1_534 = New System.Windows.Forms.Label
        Me._LabValue1_533 = New System.Windows.Forms.Label
        Me._LabValue1_532 = New System.Windows.Forms.Label
        Me._LabValue1_531 = New System.Windows.Forms.Label
        Me._LabValue1_530 = New System.Windows.Forms.Label
        Me._LabValue1_529 = New System.Windows.Forms.Label
        Me._LabValue1_528 = New System.Windows.Forms.Label
        Me._LabValue1_527 = New System.Windows.Forms.Label
        Me._LabValue1_526 = New System.Windows.Forms.Label
        Me._LabValue1_525 = New System.Windows.Forms.Label
        Me._LabValue1_524 = New System.Windows.Forms.Label
        Me._LabValue1_523 = New System.Windows.Forms.Label
        Me._LabValue1_522 = New System.Windows.Forms.Label
        Me._LabValue1_521 = New System.Windows.Forms.Label
        Me._LabValue1_520 = New System.Windows.Forms.Label
        Me._LabValue1_519 = New System.Windows.Forms.Label
        Me._LabValue1_518 = New System.Windows.Forms.Label
        Me._LabValue1_517 = New System.Windows.Forms.Label
        Me._LabValue1_516 = New System.Windows.Forms.Label
        Me._LabValue1_515 = New System.Windows.Forms.Label
        Me._LabValue1_514 = New System.Windows.Forms.Label
        Me._LabValue1_513 = New System.Windows.Forms.Label
        Me._LabValue1_512 = New System.Windows.Forms.Label
        Me._LabValue1_511 = New System.Windows.Forms.Label
        Me._LabValue1_510 = New System.Windows.Forms.Label
        Me._LabValue1_509 = New System.Windows.Forms.Label
        Me._LabValue1_508 = New System.Windows.Forms.Label
        Me._LabValue1_507 = New System.Windows.Forms.Label
        Me._LabValue1_506 = New System.Windows.Forms.Label
        Me._LabValue1_505 = New System.Windows.Forms.Label
        Me._LabValue1_504 = New System.Windows.Forms.Label
        Me._LabValue1_503 = New System.Windows.Forms.Label
        Me._LabValue1_502 = New System.Windows.Forms.Label
        Me._LabValue1_501 = New System.Windows.Forms.Label
        Me._LabValue1_500 = New System.Windows.Forms.Label
        Me._LabValue1_499 = New System.Windows.Forms.Label
        Me._LabValue1_498 = New System.Windows.Forms.Label
        Me._LabValue1_497 = New System.Windows.Forms.Label
        Me._LabValue1_496 = New System.Windows.Forms.Label
        Me._LabValue1_495 = New System.Windows.Forms.Label
        Me._LabValue1_494 = New System.Windows.Forms.Label
        Me._LabValue1_493 = New System.Windows.Forms.Label
        Me._LabValue1_492 = New System.Windows.Forms.Label
        Me._LabValue1_491 = New System.Windows.Forms.Label
        Me._LabValue1_490 = New System.Windows.Forms.Label
        Me._LabValue1_489 = New System.Windows.Forms.Label
        Me._LabValue1_488 = New System.Windows.Forms.Label
        Me._LabValue1_487 = New System.Windows.Forms.Label
        Me._LabValue1_486 = New System.Windows.Forms.Label
        Me._LabValue1_485 = New System.Windows.Forms.Label
        Me._LabValue1_484 = New System.Windows.Forms.Label
        Me._LabValue1_483 = New System.Windows.Forms.Label
        Me._LabValue1_482 = New System.Windows.Forms.Label
        Me._LabValue1_481 = New System.Windows.Forms.Label
        Me._LabValue1_480 = New System.Windows.Forms.Label
        Me._LabValue1_479 = New System.Windows.Forms.Label
        Me._LabValue1_478 = New System.Windows.Forms.Label
        Me._LabValue1_477 = New System.Windows.Forms.Label
        Me._LabValue1_476 = New System.Windows.Forms.Label
        Me._LabValue1_475 = New System.Windows.Forms.Label
        Me._LabValue1_474 = New System.Windows.Forms.Label
        Me._LabValue1_473 = New System.Windows.Forms.Label
        Me._LabValue1_472 = New System.Windows.Forms.Label
        Me._LabValue1_471 = New System.Windows.Forms.Label
        Me._LabValue1_470 = New System.Windows.Forms.Label
        Me._LabValue1_469 = New System.Windows.Forms.Label
        Me._LabValue1_468 = New System.Windows.Forms.Label
        Me._LabValue1_467 = New System.Windows.Forms.Label
        Me._LabValue1_466 = New System.Windows.Forms.Label
        Me._LabValue1_465 = New System.Windows.Forms.Label
        Me._LabValue1_464 = New System.Windows.Forms.Label
        Me._LabValue1_463 = New System.Windows.Forms.Label
        Me._LabValue1_462 = New System.Windows.Forms.Label
        Me._LabValue1_461 = New System.Windows.Forms.Label
        Me._LabValue1_460 = New System.Windows.Forms.Label
        Me._LabValue1_459 = New System.Windows.Forms.Label
        Me._LabValue1_458 = New System.Windows.Forms.Label
        Me._LabValue1_457 = New System.Windows.Forms.Label
        Me._LabValue1_456 = New System.Windows.Forms.Label
        Me._LabValue1_455 = New System.Windows.Forms.Label
        Me._LabValue1_454 = New System.Windows.Forms.Label
        Me._LabValue1_453 = New System.Windows.Forms.Label
        Me._LabValue1_452 = New System.Windows.Forms.Label
        Me._LabValue1_451 = New System.Windows.Forms.Label
        Me._LabValue1_450 = New System.Windows.Forms.Label
        Me._LabValue1_449 = New System.Windows.Forms.Label
        Me._LabValue1_448 = New System.Windows.Forms.Label
        Me._LabValue1_447 = New System.Windows.Forms.Label
        Me._LabValue1_446 = New System.Windows.Forms.Label
        Me._LabValue1_445 = New System.Windows.Forms.Label
        Me._LabValue1_444 = New System.Windows.Forms.Label
        Me._LabValue1_443 = New System.Windows.Forms.Label
        Me._LabValue1_442 = New System.Windows.Forms.Label
        Me._LabValue1_441 = New System.Windows.Forms.Label
        Me._LabValue1_440 = New System.Windows.Forms.Label
        Me._LabValue1_439 = New System.Windows.Forms.Label
        Me._LabValue1_438 = New System.Windows.Forms.Label
        Me._LabValue1_437 = New System.Windows.Forms.Label
        Me._LabValue1_436 = New System.Windows.Forms.Label
        Me._LabValue1_435 = New System.Windows.Forms.Label
        Me._LabValue1_434 = New System.Windows.Forms.Label
        Me._LabValue1_433 = New System.Windows.Forms.Label
        Me._LabValue1_432 = New System.Windows.Forms.Label
        Me._LabValue1_431 = New System.Windows.Forms.Label
        Me._LabValue1_430 = New System.Windows.Forms.Label
        Me._LabValue1_429 = New System.Windows.Forms.Label
        Me._LabValue1_428 = New System.Windows.Forms.Label
        Me._LabValue1_427 = New System.Windows.Forms.Label
        Me._LabValue1_426 = New System.Windows.Forms.Label
        Me._LabValue1_425 = New System.Windows.Forms.Label
        Me._LabValue1_424 = New System.Windows.Forms.Label
        Me._LabValue1_423 = New System.Windows.Forms.Label
        Me._LabValue1_422 = New System.Windows.Forms.Label
        Me._LabValue1_421 = New System.Windows.Forms.Label
        Me._LabValue1_420 = New System.Windows.Forms.Label
        Me._lblTitle_64 = New System.Windows.Forms.Label
        Me._lblTitle_63 = New System.Windows.Forms.Label
        Me._Line6_26 = New System.Windows.Forms.Label
        Me._lblTitle_62 = New System.Windows.Forms.Label
        Me._Line6_25 = New System.Windows.Forms.Label
        Me._lblTitle_61 = New System.Windows.Forms.Label
        Me._Line6_24 = New System.Windows.Forms.Label
        Me._lblTitle_60 = New System.Windows.Forms.Label
        Me._Line6_23 = New System.Windows.Forms.Label
        Me._lblTitle_59 = New System.Windows.Forms.Label
        Me._lblTitle_58 = New System.Windows.Forms.Label
        Me._lblTitle_57 = New System.Windows.Forms.Label
        Me._lblTitle_56 = New System.Windows.Forms.Label
        Me._Line6_22 = New System.Windows.Forms.Label
        Me._lblTitle_55 = New System.Windows.Forms.Label
        Me._lblTitle_54 = New System.Windows.Forms.Label
        Me._lblTitle_53 = New System.Windows.Forms.Label
        Me._lblTitle_52 = New System.Windows.Forms.Label
        Me._lblTitle_51 = New System.Windows.Forms.Label
        Me._lblTitle_50 = New System.Windows.Forms.Label
        Me._lblTitle_49 = New System.Windows.Forms.Label
        Me._lblTitle_48 = New System.Windows.Forms.Label
        Me._lblTitle_47 = New System.Windows.Forms.Label
        Me._lblTitle_46 = New System.Windows.Forms.Label
        Me._lblTitle_45 = New System.Windows.Forms.Label
        Me._lblTitle_44 = New System.Windows.Forms.Label
        Me._Line5_25 = New System.Windows.Forms.Label
        Me._Line6_21 = New System.Windows.Forms.Label
        Me._Line6_20 = New System.Windows.Forms.Label
        Me._Line6_19 = New System.Windows.Forms.Label
        Me._Line5_24 = New System.Windows.Forms.Label
        Me._Line5_23 = New System.Windows.Forms.Label
        Me._Line6_18 = New System.Windows.Forms.Label
        Me._Line5_22 = New System.Windows.Forms.Label
        Me._l_5 = New System.Windows.Forms.Label
        Me._Frame1_2 = New System.Windows.Forms.GroupBox
        Me._l_4 = New System.Windows.Forms.Label
        Me._Line5_21 = New System.Windows.Forms.Label
        Me._Line6_17 = New System.Windows.Forms.Label
        Me._Line5_20 = New System.Windows.Forms.Label
        Me._Line5_19 = New System.Windows.Forms.Label
        Me._Line6_16 = New System.Windows.Forms.Label
        Me._Line6_15 = New System.Windows.Forms.Label
        Me._Line6_14 = New System.Windows.Forms.Label
        Me._Line5_18 = New System.Windows.Forms.Label
        Me._lblTitle_43 = New System.Windows.Forms.Label
        Me._lblTitle_42 = New System.Windows.Forms.Label
        Me._lblTitle_41 = New System.Windows.Forms.Label
        Me._lblTitle_40 = New System.Windows.Forms.Label
        Me._lblTitle_39 = New System.Windows.Forms.Label
        Me._lblTitle_38 = New System.Windows.Forms.Label
        Me._lblTitle_37 = New System.Windows.Forms.Label
        Me._lblTitle_36 = New System.Windows.Forms.Label
        Me._lblTitle_35 = New System.Windows.Forms.Label
        Me._lblTitle_34 = New System.Windows.Forms.Label
        Me._lblTitle_33 = New System.Windows.Forms.Label
        Me._lblTitle_32 = New System.Windows.Forms.Label
        Me._Line6_13 = New System.Windows.Forms.Label
        Me._lblTitle_31 = New System.Windows.Forms.Label
        Me._lblTitle_30 = New System.Windows.Forms.Label
        Me._lblTitle_29 = New System.Windows.Forms.Label
        Me._lblTitle_28 = New System.Windows.Forms.Label
        Me._Line6_12 = New System.Windows.Forms.Label
        Me._lblTitle_27 = New System.Windows.Forms.Label
        Me._Line6_11 = New System.Windows.Forms.Label
        Me._lblTitle_26 = New System.Windows.Forms.Label
        Me._Line6_10 = New System.Windows.Forms.Label
        Me._lblTitle_25 = New System.Windows.Forms.Label
        Me._Line6_8 = New System.Windows.Forms.Label
        Me._lblTitle_24 = New System.Windows.Forms.Label
        Me._lblTitle_23 = New System.Windows.Forms.Label
        Me._LabValue1_419 = New System.Windows.Forms.Label
        Me._LabValue1_418 = New System.Windows.Forms.Label
        Me._LabValue1_417 = New System.Windows.Forms.Label
        Me._LabValue1_416 = New System.Windows.Forms.Label
        Me._LabValue1_415 = New System.Windows.Forms.Label
        Me._LabValue1_414 = New System.Windows.Forms.Label
        Me._LabValue1_413 = New System.Windows.Forms.Label
        Me._LabValue1_412 = New System.Windows.Forms.Label
        Me._LabValue1_411 = New System.Windows.Forms.Label
        Me._LabValue1_410 = New System.Windows.Forms.Label
        Me._LabValue1_409 = New System.Windows.Forms.Label
        Me._LabValue1_408 = New System.Windows.Forms.Label
        Me._LabValue1_407 = New System.Windows.Forms.Label
        Me._LabValue1_406 = New System.Windows.Forms.Label
        Me._LabValue1_405 = New System.Windows.Forms.Label
        Me._LabValue1_404 = New System.Windows.Forms.Label
        Me._LabValue1_403 = New System.Windows.Forms.Label
        Me._LabValue1_402 = New System.Windows.Forms.Label
        Me._LabValue1_401 = New System.Windows.Forms.Label
        Me._LabValue1_400 = New System.Windows.Forms.Label
        Me._LabValue1_399 = New System.Windows.Forms.Label
        Me._LabValue1_398 = New System.Windows.Forms.Label
        Me._LabValue1_397 = New System.Windows.Forms.Label
        Me._LabValue1_396 = New System.Windows.Forms.Label
        Me._LabValue1_395 = New System.Windows.Forms.Label
        Me._LabValue1_394 = New System.Windows.Forms.Label
        Me._LabValue1_393 = New System.Windows.Forms.Label
        Me._LabValue1_392 = New System.Windows.Forms.Label
        Me._LabValue1_391 = New System.Windows.Forms.Label
        Me._LabValue1_390 = New System.Windows.Forms.Label
        Me._LabValue1_389 = New System.Windows.Forms.Label
        Me._LabValue1_388 = New System.Windows.Forms.Label
        Me._LabValue1_387 = New System.Windows.Forms.Label
        Me._LabValue1_386 = New System.Windows.Forms.Label
        Me._LabValue1_385 = New System.Windows.Forms.Label
        Me._LabValue1_384 = New System.Windows.Forms.Label
        Me._LabValue1_383 = New System.Windows.Forms.Label
        Me._LabValue1_382 = New System.Windows.Forms.Label
        Me._LabValue1_381 = New System.Windows.Forms.Label
        Me._LabValue1_380 = New System.Windows.Forms.Label
        Me._LabValue1_379 = New System.Windows.Forms.Label
        Me._LabValue1_378 = New System.Windows.Forms.Label
        Me._LabValue1_377 = New System.Windows.Forms.Label
        Me._LabValue1_376 = New System.Windows.Forms.Label
        Me._LabValue1_375 = New System.Windows.Forms.Label
        Me._LabValue1_374 = New System.Windows.Forms.Label
        Me._LabValue1_373 = New System.Windows.Forms.Label
        Me._LabValue1_372 = New System.Windows.Forms.Label
        Me._LabValue1_371 = New System.Windows.Forms.Label
        Me._LabValue1_370 = New System.Windows.Forms.Label
        Me._LabValue1_369 = New System.Windows.Forms.Label
        Me._LabValue1_368 = New System.Windows.Forms.Label
        Me._LabValue1_367 = New System.Windows.Forms.Label
        Me._LabValue1_366 = New System.Windows.Forms.Label
        Me._LabValue1_365 = New System.Windows.Forms.Label
        Me._LabValue1_364 = New System.Windows.Forms.Label
        Me._LabValue1_363 = New System.Windows.Forms.Label
        Me._LabValue1_362 = New System.Windows.Forms.Label
        Me._LabValue1_361 = New System.Windows.Forms.Label
        Me._LabValue1_360 = New System.Windows.Forms.Label
        Me._LabValue1_359 = New System.Windows.Forms.Label
        Me._LabValue1_358 = New System.Windows.Forms.Label
        Me._LabValue1_357 = New System.Windows.Forms.Label
        Me._LabValue1_356 = New System.Windows.Forms.Label
        Me._LabValue1_355 = New System.Windows.Forms.Label
        Me._LabValue1_354 = New System.Windows.Forms.Label
        Me._LabValue1_353 = New System.Windows.Forms.Label
        Me._LabValue1_352 = New System.Windows.Forms.Label
        Me._LabValue1_351 = New System.Windows.Forms.Label
        Me._LabValue1_350 = New System.Windows.Forms.Label
        Me._LabValue1_349 = New System.Windows.Forms.Label
        Me._LabValue1_348 = New System.Windows.Forms.Label
        Me._LabValue1_347 = New System.Windows.Forms.Label
        Me._LabValue1_346 = New System.Windows.Forms.Label
        Me._LabValue1_345 = New System.Windows.Forms.Label
        Me._LabValue1_344 = New System.Windows.Forms.Label
        Me._LabValue1_343 = New System.Windows.Forms.Label
        Me._LabValue1_342 = New System.Windows.Forms.Label
        Me._LabValue1_341 = New System.Windows.Forms.Label
        Me._LabValue1_340 = New System.Windows.Forms.Label
        Me._LabValue1_339 = New System.Windows.Forms.Label
        Me._LabValue1_338 = New System.Windows.Forms.Label
        Me._LabValue1_337 = New System.Windows.Forms.Label
        Me._LabValue1_336 = New System.Windows.Forms.Label
        Me._LabValue1_335 = New System.Windows.Forms.Label
        Me._LabValue1_334 = New System.Windows.Forms.Label
        Me._LabValue1_333 = New System.Windows.Forms.Label
        Me._LabValue1_332 = New System.Windows.Forms.Label
        Me._LabValue1_331 = New System.Windows.Forms.Label
        Me._LabValue1_330 = New System.Windows.Forms.Label
        Me._LabValue1_329 = New System.Windows.Forms.Label
        Me._LabValue1_328 = New System.Windows.Forms.Label
        Me._LabValue1_327 = New System.Windows.Forms.Label
        Me._LabValue1_326 = New System.Windows.Forms.Label
        Me._LabValue1_325 = New System.Windows.Forms.Label
        Me._LabValue1_324 = New System.Windows.Forms.Label
        Me._LabValue1_323 = New System.Windows.Forms.Label
        Me._LabValue1_322 = New System.Windows.Forms.Label
        Me._LabValue1_321 = New System.Windows.Forms.Label
        Me._LabValue1_320 = New System.Windows.Forms.Label
        Me._LabValue1_319 = New System.Windows.Forms.Label
        Me._LabValue1_318 = New System.Windows.Forms.Label
        Me._LabValue1_317 = New System.Windows.Forms.Label
        Me._LabValue1_316 = New System.Windows.Forms.Label
        Me._LabValue1_315 = New System.Windows.Forms.Label
        Me._LabValue1_314 = New System.Windows.Forms.Label
        Me._LabValue1_313 = New System.Windows.Forms.Label
        Me._LabValue1_312 = New System.Windows.Forms.Label
        Me._LabValue1_311 = New System.Windows.Forms.Label
        Me._LabValue1_310 = New System.Windows.Forms.Label
        Me._LabValue1_309 = New System.Windows.Forms.Label
        Me._LabValue1_308 = New System.Windows.Forms.Label
        Me._LabValue1_307 = New System.Windows.Forms.Label
        Me._LabValue1_306 = New System.Windows.Forms.Label
        Me._LabValue1_305 = New System.Windows.Forms.Label
        Me._LabValue1_304 = New System.Windows.Forms.Label
        Me._LabValue1_303 = New System.Windows.Forms.Label
        Me._LabValue1_302 = New System.Windows.Forms.Label
        Me._LabValue1_301 = New System.Windows.Forms.Label
        Me._LabValue1_300 = New System.Windows.Forms.Label
        Me._LabValue1_299 = New System.Windows.Forms.Label
        Me._LabValue1_298 = New System.Windows.Forms.Label
        Me._LabValue1_297 = New System.Windows.Forms.Label
        Me._LabValue1_296 = New System.Windows.Forms.Label
        Me._LabValue1_295 = New System.Windows.Forms.Label
        Me._LabValue1_294 = New System.Windows.Forms.Label
        Me._LabValue1_293 = New System.Windows.Forms.Label
        Me._LabValue1_292 = New System.Windows.Forms.Label
        Me._LabValue1_291 = New System.Windows.Forms.Label
        Me._LabValue1_290 = New System.Windows.Forms.Label
        Me._LabValue1_289 = New System.Windows.Forms.Label
        Me._LabValue1_288 = New System.Windows.Forms.Label
        Me._LabValue1_287 = New System.Windows.Forms.Label
        Me._LabValue1_286 = New System.Windows.Forms.Label
        Me._LabValue1_285 = New System.Windows.Forms.Label
        Me._LabValue1_284 = New System.Windows.Forms.Label
        Me._LabValue1_283 = New System.Windows.Forms.Label
        Me._LabValue1_282 = New System.Windows.Forms.Label
        Me._LabValue1_281 = New System.Windows.Forms.Label
        Me._LabValue1_280 = New System.Windows.Forms.Label
        Me._LabValue1_279 = New System.Windows.Forms.Label
        Me._LabValue1_278 = New System.Windows.Forms.Label
        Me._LabValue1_277 = New System.Windows.Forms.Label
        Me._LabValue1_276 = New System.Windows.Forms.Label
        Me._LabValue1_275 = New System.Windows.Forms.Label
        Me._LabValue1_274 = New System.Windows.Forms.Label
        Me._LabValue1_273 = New System.Windows.Forms.Label
        Me._LabValue1_272 = New System.Windows.Forms.Label
        Me._LabValue1_271 = New System.Windows.Forms.Label
        Me._LabValue1_270 = New System.Windows.Forms.Label
        Me._LabValue1_269 = New System.Windows.Forms.Label
        Me._LabValue1_268 = New System.Windows.Forms.Label
        Me._LabValue1_267 = New System.Windows.Forms.Label
        Me._LabValue1_266 = New System.Windows.Forms.Label
        Me._LabValue1_265 = New System.Windows.Forms.Label
        Me._LabValue1_264 = New System.Windows.Forms.Label
        Me._LabValue1_263 = New System.Windows.Forms.Label
        Me._LabValue1_262 = New System.Windows.Forms.Label
        Me._LabValue1_261 = New System.Windows.Forms.Label
        Me._LabValue1_260 = New System.Windows.Forms.Label
        Me._LabValue1_259 = New System.Windows.Forms.Label
        Me._LabValue1_258 = New System.Windows.Forms.Label
        Me._LabValue1_257 = New System.Windows.Forms.Label
        Me._LabValue1_256 = New System.Windows.Forms.Label
        Me._LabValue1_255 = New System.Windows.Forms.Label
        Me._LabValue1_254 = New System.Windows.Forms.Label
        Me._LabValue1_253 = New System.Windows.Forms.Label
        Me._LabValue1_252 = New System.Windows.Forms.Label
        Me._LabValue1_251 = New System.Windows.Forms.Label
        Me._LabValue1_250 = New System.Windows.Forms.Label
        Me._LabValue1_249 = New System.Windows.Forms.Label
        Me._LabValue1_248 = New System.Windows.Forms.Label
        Me._LabValue1_247 = New System.Windows.Forms.Label
        Me._LabValue1_246 = New System.Windows.Forms.Label
        Me._LabValue1_245 = New System.Windows.Forms.Label
        Me._LabValue1_244 = New System.Windows.Forms.Label
        Me._LabValue1_243 = New System.Windows.Forms.Label
        Me._LabValue1_242 = New System.Windows.Forms.Label
        Me._LabValue1_241 = New System.Windows.Forms.Label
        Me._LabValue1_240 = New System.Windows.Forms.Label
        Me._LabValue1_239 = New System.Windows.Forms.Label
        Me._LabValue1_238 = New System.Windows.Forms.Label
        Me._LabValue1_237 = New System.Windows.Forms.Label
        Me._LabValue1_236 = New System.Windows.Forms.Label
        Me._LabValue1_235 = New System.Windows.Forms.Label
        Me._LabValue1_234 = New System.Windows.Forms.Label
        Me._LabValue1_233 = New System.Windows.Forms.Label
        Me._LabValue1_232 = New System.Windows.Forms.Label
        Me._LabValue1_231 = New System.Windows.Forms.Label
        Me._LabValue1_230 = New System.Windows.Forms.Label
        Me._LabValue1_229 = New System.Windows.Forms.Label
        Me._LabValue1_228 = New System.Windows.Forms.Label
        Me._LabValue1_227 = New System.Windows.Forms.Label
        Me._LabValue1_226 = New System.Windows.Forms.Label
        Me._LabValue1_225 = New System.Windows.Forms.Label
        Me._LabValue1_224 = New System.Windows.Forms.Label
        Me._LabValue1_223 = New System.Windows.Forms.Label
        Me._LabValue1_222 = New System.Windows.Forms.Label
        Me._LabValue1_221 = New System.Windows.Forms.Label
        Me._LabValue1_220 = New System.Windows.Forms.Label
        Me._LabValue1_219 = New System.Windows.Forms.Label
        Me._LabValue1_218 = New System.Windows.Forms.Label
        Me._LabValue1_217 = New System.Windows.Forms.Label
        Me._LabValue1_216 = New System.Windows.Forms.Label
        Me._LabValue1_215 = New System.Windows.Forms.Label
        Me._LabValue1_214 = New System.Windows.Forms.Label
        Me._LabValue1_213 = New System.Windows.Forms.Label
        Me._LabValue1_212 = New System.Windows.Forms.Label
        Me._LabValue1_211 = New System.Windows.Forms.Label
        Me._LabValue1_210 = New System.Windows.Forms.Label
        Me._Line5_17 = New System.Windows.Forms.Label
        Me._Line5_16 = New System.Windows.Forms.Label
        Me._Line5_15 = New System.Windows.Forms.Label
        Me._l_3 = New System.Windows.Forms.Label
        Me._Label1_19 = New System.Windows.Forms.Label
        Me._Label1_18 = New System.Windows.Forms.Label
        Me._lblTitle_22 = New System.Windows.Forms.Label
        Me._Frame1_1 = New System.Windows.Forms.GroupBox
        Me._lblTitle_21 = New System.Windows.Forms.Label
        Me._Label1_17 = New System.Windows.Forms.Label
        Me._Label1_16 = New System.Windows.Forms.Label
        Me._l_2 = New System.Windows.Forms.Label
        Me._Line5_14 = New System.Windows.Forms.Label
        Me._Line5_13 = New System.Windows.Forms.Label
        Me._Line5_12 = New System.Windows.Forms.Label
        Me._LabValue1_209 = New System.Windows.Forms.Label
        Me._LabValue1_208 = New System.Windows.Forms.Label
        Me._LabValue1_207 = New System.Windows.Forms.Label
        Me._LabValue1_206 = New System.Windows.Forms.Label
        Me._LabValue1_205 = New System.Windows.Forms.Label
        Me._LabValue1_204 = New System.Windows.Forms.Label
        Me._LabValue1_203 = New System.Windows.Forms.Label
        Me._LabValue1_202 = New System.Windows.Forms.Label
        Me._LabValue1_201 = New System.Windows.Forms.Label
        Me._LabValue1_200 = New System.Windows.Forms.Label
        Me._LabValue1_199 = New System.Windows.Forms.Label
        Me._LabValue1_198 = New System.Windows.Forms.Label
        Me._LabValue1_197 = New System.Windows.Forms.Label
        Me._LabValue1_196 = New System.Windows.Forms.Label
        Me._LabValue1_195 = New System.Windows.Forms.Label
        Me._LabValue1_194 = New System.Windows.Forms.Label
        Me._LabValue1_193 = New System.Windows.Forms.Label
        Me._LabValue1_192 = New System.Windows.Forms.Label
        Me._LabValue1_191 = New System.Windows.Forms.Label
        Me._LabValue1_190 = New System.Windows.Forms.Label
        Me._LabValue1_189 = New System.Windows.Forms.Label
        Me._LabValue1_188 = New System.Windows.Forms.Label
        Me._LabValue1_187 = New System.Windows.Forms.Label
        Me._LabValue1_186 = New System.Windows.Forms.Label
        Me._LabValue1_185 = New System.Windows.Forms.Label
        Me._LabValue1_184 = New System.Windows.Forms.Label
        Me._LabValue1_183 = New System.Windows.Forms.Label
        Me._LabValue1_182 = New System.Windows.Forms.Label
        Me._LabValue1_181 = New System.Windows.Forms.Label
        Me._LabValue1_180 = New System.Windows.Forms.Label
        Me._LabValue1_179 = New System.Windows.Forms.Label
        Me._LabValue1_178 = New System.Windows.Forms.Label
        Me._LabValue1_177 = New System.Windows.Forms.Label
        Me._LabValue1_176 = New System.Windows.Forms.Label
        Me._LabValue1_175 = New System.Windows.Forms.Label
        Me._LabValue1_174 = New System.Windows.Forms.Label
        Me._LabValue1_173 = New System.Windows.Forms.Label
        Me._LabValue1_172 = New System.Windows.Forms.Label
        Me._LabValue1_171 = New System.Windows.Forms.Label
        Me._LabValue1_170 = New System.Windows.Forms.Label
        Me._LabValue1_169 = New System.Windows.Forms.Label
        Me._LabValue1_168 = New System.Windows.Forms.Label
        Me._LabValue1_167 = New System.Windows.Forms.Label
        Me._LabValue1_166 = New System.Windows.Forms.Label
        Me._LabValue1_165 = New System.Windows.Forms.Label
        Me._LabValue1_164 = New System.Windows.Forms.Label
        Me._LabValue1_163 = New System.Windows.Forms.Label
        Me._LabValue1_162 = New System.Windows.Forms.Label
        Me._LabValue1_161 = New System.Windows.Forms.Label
        Me._LabValue1_160 = New System.Windows.Forms.Label
        Me._LabValue1_159 = New System.Windows.Forms.Label
        Me._LabValue1_158 = New System.Windows.Forms.Label
        Me._LabValue1_157 = New System.Windows.Forms.Label
        Me._LabValue1_156 = New System.Windows.Forms.Label
        Me._LabValue1_155 = New System.Windows.Forms.Label
        Me._LabValue1_154 = New System.Windows.Forms.Label
        Me._LabValue1_153 = New System.Windows.Forms.Label
        Me._LabValue1_152 = New System.Windows.Forms.Label
        Me._LabValue1_151 = New System.Windows.Forms.Label
        Me._LabValue1_150 = New System.Windows.Forms.Label
        Me._LabValue1_149 = New System.Windows.Forms.Label
        Me._LabValue1_148 = New System.Windows.Forms.Label
        Me._LabValue1_147 = New System.Windows.Forms.Label
        Me._LabValue1_146 = New System.Windows.Forms.Label
        Me._LabValue1_145 = New System.Windows.Forms.Label
        Me._LabValue1_144 = New System.Windows.Forms.Label
        Me._LabValue1_143 = New System.Windows.Forms.Label
        Me._LabValue1_142 = New System.Windows.Forms.Label
        Me._LabValue1_141 = New System.Windows.Forms.Label
        Me._LabValue1_140 = New System.Windows.Forms.Label
        Me._LabValue1_139 = New System.Windows.Forms.Label
        Me._LabValue1_138 = New System.Windows.Forms.Label
        Me._LabValue1_137 = New System.Windows.Forms.Label
        Me._LabValue1_136 = New System.Windows.Forms.Label
        Me._LabValue1_135 = New System.Windows.Forms.Label
        Me._LabValue1_134 = New System.Windows.Forms.Label
        Me._LabValue1_133 = New System.Windows.Forms.Label
        Me._LabValue1_132 = New System.Windows.Forms.Label
        Me._LabValue1_131 = New System.Windows.Forms.Label
        Me._LabValue1_130 = New System.Windows.Forms.Label
        Me._LabValue1_129 = New System.Windows.Forms.Label
        Me._LabValue1_128 = New System.Windows.Forms.Label
        Me._LabValue1_127 = New System.Windows.Forms.Label
        Me._LabValue1_126 = New System.Windows.Forms.Label
        Me._LabValue1_125 = New System.Windows.Forms.Label
        Me._LabValue1_124 = New System.Windows.Forms.Label
        Me._LabValue1_123 = New System.Windows.Forms.Label
        Me._LabValue1_122 = New System.Windows.Forms.Label
        Me._LabValue1_121 = New System.Windows.Forms.Label
        Me._LabValue1_120 = New System.Windows.Forms.Label
        Me._LabValue1_119 = New System.Windows.Forms.Label
        Me._LabValue1_118 = New System.Windows.Forms.Label
        Me._LabValue1_117 = New System.Windows.Forms.Label
        Me._LabValue1_116 = New System.Windows.Forms.Label
        Me._LabValue1_115 = New System.Windows.Forms.Label
        Me._LabValue1_114 = New System.Windows.Forms.Label
        Me._LabValue1_113 = New System.Windows.Forms.Label
        Me._LabValue1_112 = New System.Windows.Forms.Label
        Me._LabValue1_111 = New System.Windows.Forms.Label
        Me._LabValue1_110 = New System.Windows.Forms.Label
        Me._LabValue1_109 = New System.Windows.Forms.Label
        Me._LabValue1_108 = New System.Windows.Forms.Label
        Me._LabValue1_107 = New System.Windows.Forms.Label
        Me._LabValue1_106 = New System.Windows.Forms.Label
        Me._LabValue1_105 = New System.Windows.Forms.Label
        Me._LabValue1_104 = New System.Windows.Forms.Label
        Me._LabValue1_103 = New System.Windows.Forms.Label
        Me._LabValue1_102 = New System.Windows.Forms.Label
        Me._LabValue1_101 = New System.Windows.Forms.Label
        Me._LabValue1_100 = New System.Windows.Forms.Label
        Me._LabValue1_99 = New System.Windows.Forms.Label
        Me._LabValue1_98 = New System.Windows.Forms.Label
        Me._LabValue1_97 = New System.Windows.Forms.Label
        Me._LabValue1_96 = New System.Windows.Forms.Label
        Me._LabValue1_95 = New System.Windows.Forms.Label
        Me._LabValue1_94 = New System.Windows.Forms.Label
        Me._LabValue1_93 = New System.Windows.Forms.Label
        Me._LabValue1_92 = New System.Windows.Forms.Label
        Me._LabValue1_91 = New System.Windows.Forms.Label
        Me._LabValue1_90 = New System.Windows.Forms.Label
        Me._LabValue1_89 = New System.Windows.Forms.Label
        Me._LabValue1_88 = New System.Windows.Forms.Label
        Me._LabValue1_87 = New System.Windows.Forms.Label
        Me._LabValue1_86 = New System.Windows.Forms.Label
        Me._LabValue1_85 = New System.Windows.Forms.Label
        Me._LabValue1_84 = New System.Windows.Forms.Label
        Me._LabValue1_83 = New System.Windows.Forms.Label
        Me._LabValue1_82 = New System.Windows.Forms.Label
        Me._LabValue1_81 = New System.Windows.Forms.Label
        Me._LabValue1_80 = New System.Windows.Forms.Label
        Me._LabValue1_79 = New System.Windows.Forms.Label
        Me._LabValue1_78 = New System.Windows.Forms.Label
        Me._LabValue1_77 = New System.Windows.Forms.Label
        Me._LabValue1_76 = New System.Windows.Forms.Label
        Me._LabValue1_75 = New System.Windows.Forms.Label
        Me._LabValue1_74 = New System.Windows.Forms.Label
        Me._LabValue1_73 = New System.Windows.Forms.Label
        Me._LabValue1_72 = New System.Windows.Forms.Label
        Me._LabValue1_71 = New System.Windows.Forms.Label
        Me._LabValue1_70 = New System.Windows.Forms.Label
        Me._LabValue1_69 = New System.Windows.Forms.Label
        Me._LabValue1_68 = New System.Windows.Forms.Label
        Me._LabValue1_67 = New System.Windows.Forms.Label
        Me._LabValue1_66 = New System.Windows.Forms.Label
        Me._LabValue1_65 = New System.Windows.Forms.Label
        Me._LabValue1_64 = New System.Windows.Forms.Label
        Me._LabValue1_63 = New System.Windows.Forms.Label
        Me._LabValue1_62 = New System.Windows.Forms.Label
        Me._LabValue1_61 = New System.Windows.Forms.Label
        Me._LabValue1_60 = New System.Windows.Forms.Label
        Me._LabValue1_59 = New System.Windows.Forms.Label
        Me._LabValue1_58 = New System.Windows.Forms.Label
        Me._LabValue1_57 = New System.Windows.Forms.Label
        Me._LabValue1_56 = New System.Windows.Forms.Label
        Me._LabValue1_55 = New System.Windows.Forms.Label
        Me._LabValue1_54 = New System.Windows.Forms.Label
        Me._LabValue1_48 = New System.Windows.Forms.Label
        Me._LabValue1_47 = New System.Windows.Forms.Label
        Me._LabValue1_46 = New System.Windows.Forms.Label
        Me._LabValue1_45 = New System.Windows.Forms.Label
        Me._LabValue1_44 = New System.Windows.Forms.Label
        Me._LabValue1_43 = New System.Windows.Forms.Label
        Me._LabValue1_42 = New System.Windows.Forms.Label
        Me._LabValue1_41 = New System.Windows.Forms.Label
        Me._LabValue1_40 = New System.Windows.Forms.Label
        Me._LabValue1_39 = New System.Windows.Forms.Label
        Me._LabValue1_38 = New System.Windows.Forms.Label
        Me._LabValue1_37 = New System.Windows.Forms.Label
        Me._LabValue1_36 = New System.Windows.Forms.Label
        Me._LabValue1_35 = New System.Windows.Forms.Label
        Me._LabValue1_34 = New System.Windows.Forms.Label
        Me._LabValue1_33 = New System.Windows.Forms.Label
        Me._LabValue1_32 = New System.Windows.Forms.Label
        Me._LabValue1_31 = New System.Windows.Forms.Label
        Me._LabValue1_30 = New System.Windows.Forms.Label
        Me._LabValue1_29 = New System.Windows.Forms.Label
        Me._LabValue1_28 = New System.Windows.Forms.Label
        Me._LabValue1_27 = New System.Windows.Forms.Label
        Me._LabValue1_26 = New System.Windows.Forms.Label
        Me._LabValue1_25 = New System.Windows.Forms.Label
        Me._LabValue1_24 = New System.Windows.Forms.Label
        Me._LabValue1_23 = New System.Windows.Forms.Label
        Me._LabValue1_22 = New System.Windows.Forms.Label
        Me._LabValue1_21 = New System.Windows.Forms.Label
        Me._LabValue1_20 = New System.Windows.Forms.Label
        Me._LabValue1_19 = New System.Windows.Forms.Label
        Me._LabValue1_18 = New System.Windows.Forms.Label
        Me._LabValue1_17 = New System.Windows.Forms.Label
        Me._LabValue1_16 = New System.Windows.Forms.Label
        Me._LabValue1_15 = New System.Windows.Forms.Label
        Me._LabValue1_14 = New System.Windows.Forms.Label
        Me._LabValue1_13 = New System.Windows.Forms.Label
        Me._LabValue1_12 = New System.Windows.Forms.Label
        Me._LabValue1_11 = New System.Windows.Forms.Label
        Me._LabValue1_10 = New System.Windows.Forms.Label
        Me._LabValue1_9 = New System.Windows.Forms.Label
        Me._LabValue1_8 = New System.Windows.Forms.Label
        Me._LabValue1_7 = New System.Windows.Forms.Label
        Me._LabValue1_6 = New System.Windows.Forms.Label
        Me._LabValue1_5 = New System.Windows.Forms.Label
        Me._LabValue1_4 = New System.Windows.Forms.Label
        Me._LabValue1_3 = New System.Windows.Forms.Label
        Me._LabValue1_2 = New System.Windows.Forms.Label
        Me._LabValue1_1 = New System.Windows.Forms.Label
        Me._LabValue1_0 = New System.Windows.Forms.Label
        Me._LabValue1_49 = New System.Windows.Forms.Label
        Me._LabValue1_50 = New System.Windows.Forms.Label
        Me._LabValue1_51 = New System.Windows.Forms.Label
        Me._LabValue1_52 = New System.Windows.Forms.Label
        Me._LabValue1_53 = New System.Windows.Forms.Label
        Me._lblTitle_20 = New System.Windows.Forms.Label
        Me._lblTitle_19 = New System.Windows.Forms.Label
        Me._Line6_7 = New System.Windows.Forms.Label
        Me._lblTitle_18 = New System.Windows.Forms.Label
        Me._Line6_6 = New System.Windows.Forms.Label
        Me._lblTitle_17 = New System.Windows.Forms.Label
        Me._Line6_5 = New System.Windows.Forms.Label
        Me._lblTitle_16 = New System.Windows.Forms.Label
        Me._Line6_4 = New System.Windows.Forms.Label
        Me._lblTitle_15 = New System.Windows.Forms.Label
        Me._lblTitle_14 = New System.Windows.Forms.Label
        Me._lblTitle_13 = New System.Windows.Forms.Label
        Me._lblTitle_12 = New System.Windows.Forms.Label
        Me._Line6_3 = New System.Windows.Forms.Label
        Me._lblTitle_11 = New System.Windows.Forms.Label
        Me._lblTitle_10 = New System.Windows.Forms.Label
        Me._lblTitle_9 = New System.Windows.Forms.Label
        Me._lblTitle_8 = New System.Windows.Forms.Label
        Me._lblTitle_7 = New System.Windows.Forms.Label
        Me._lblTitle_6 = New System.Windows.Forms.Label
        Me._lblTitle_5 = New System.Windows.Forms.Label
        Me._lblTitle_4 = New System.Windows.Forms.Label
        Me._lblTitle_3 = New System.Windows.Forms.Label
        Me._lblTitle_2 = New System.Windows.Forms.Label
        Me._lblTitle_0 = New System.Windows.Forms.Label
        Me._lblTitle_1 = New System.Windows.Forms.Label
        Me._Line5_11 = New System.Windows.Forms.Label
        Me._Line6_2 = New System.Windows.Forms.Label
        Me._Line6_1 = New System.Windows.Forms.Label
        Me._Line6_0 = New System.Windows.Forms.Label
        Me._Line5_10 = New System.Windows.Forms.Label
        Me._Line5_8 = New System.Windows.Forms.Label
        Me._Line6_9 = New System.Windows.Forms.Label
        Me._Line5_9 = New System.Windows.Forms.Label
        Me._l_1 = New System.Windows.Forms.Label
        Me._Frame1_0 = New System.Windows.Forms.GroupBox
        Me._LabValue_14 = New System.Windows.Forms.Label
        Me._Label1_15 = New System.Windows.Forms.Label
        Me._LabValue_13 = New System.Windows.Forms.Label
        Me._LabValue_12 = New System.Windows.Forms.Label
        Me._LabValue_11 = New System.Windows.Forms.Label
        Me._Label1_14 = New System.Windows.Forms.Label
        Me._Label1_13 = New System.Windows.Forms.Label
        Me._Label1_12 = New System.Windows.Forms.Label
        Me._Label1_11 = New System.Windows.Forms.Label
        Me._Label1_10 = New System.Windows.Forms.Label
        Me._Line5_7 = New System.Windows.Forms.Label
        Me._Line5_6 = New System.Windows.Forms.Label
        Me._Line5_5 = New System.Windows.Forms.Label
        Me._Label1_9 = New System.Windows.Forms.Label
        Me._Label1_8 = New System.Windows.Forms.Label
        Me._Label1_7 = New System.Windows.Forms.Label
        Me._LabValue_10 = New System.Windows.Forms.Label
        Me._LabValue_9 = New System.Windows.Forms.Label
        Me._LabValue_8 = New System.Windows.Forms.Label
        Me._LabValue_7 = New System.Windows.Forms.Label
        Me._LabValue_6 = New System.Windows.Forms.Label
        Me._LabValue_5 = New System.Windows.Forms.Label
        Me._LabValue_4 = New System.Windows.Forms.Label
        Me._LabValue_3 = New System.Windows.Forms.Label
        Me._LabValue_2 = New System.Windows.Forms.Label
        Me._LabValue_1 = New System.Windows.Forms.Label
        Me._LabValue_0 = New System.Windows.Forms.Label
        Me._LabValue_19 = New System.Windows.Forms.Label
        Me._Line5_4 = New System.Windows.Forms.Label
        Me._Line5_3 = New System.Windows.Forms.Label
        Me._Line5_2 = New System.Windows.Forms.Label
        Me._Label1_6 = New System.Windows.Forms.Label
        Me._Label1_5 = New System.Windows.Forms.Label
        Me._Label1_4 = New System.Windows.Forms.Label
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._Line5_0 = New System.Windows.Forms.Label
        Me._Line5_1 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me._l_0 = New System.Windows.Forms.Label
        Me._l_18 = New System.Windows.Forms.Label
        Me.refBook = New TXTextControl.TextControl
        Me._Frame1_3.SuspendLayout()
        Me._Frame1_2.SuspendLayout()
        Me._Frame1_1.SuspendLayout()
        Me._Frame1_0.SuspendLayout()
        Me.SuspendLayout()
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Location = New System.Drawing.Point(92, 7)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo1.Size = New System.Drawing.Size(223, 22)
        Me.Combo1.TabIndex = 751
        '
        'Label2
        '
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(14, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(82, 17)
        Me.Label2.TabIndex = 750
        Me.Label2.Text = "参数表类型"
        '
        '_Frame1_3
        '
        Me._Frame1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_3.Controls.Add(Me._lblTitle_75)
        Me._Frame1_3.Controls.Add(Me._lblTitle_74)
        Me._Frame1_3.Controls.Add(Me._lblTitle_73)
        Me._Frame1_3.Controls.Add(Me._lblTitle_72)
        Me._Frame1_3.Controls.Add(Me._lblTitle_71)
        Me._Frame1_3.Controls.Add(Me._lblTitle_70)
        Me._Frame1_3.Controls.Add(Me._lblTitle_69)
        Me._Frame1_3.Controls.Add(Me._lblTitle_68)
        Me._Frame1_3.Controls.Add(Me._lblTitle_67)
        Me._Frame1_3.Controls.Add(Me._lblTitle_66)
        Me._Frame1_3.Controls.Add(Me._Line6_30)
        Me._Frame1_3.Controls.Add(Me._Line6_29)
        Me._Frame1_3.Controls.Add(Me._Line6_28)
        Me._Frame1_3.Controls.Add(Me._Line6_27)
        Me._Frame1_3.Controls.Add(Me._Line5_31)
        Me._Frame1_3.Controls.Add(Me._Line5_30)
        Me._Frame1_3.Controls.Add(Me._Line5_29)
        Me._Frame1_3.Controls.Add(Me._lblTitle_65)
        Me._Frame1_3.Controls.Add(Me._Label1_21)
        Me._Frame1_3.Controls.Add(Me._Label1_20)
        Me._Frame1_3.Controls.Add(Me._l_6)
        Me._Frame1_3.Controls.Add(Me._Line5_28)
        Me._Frame1_3.Controls.Add(Me._Line5_27)
        Me._Frame1_3.Controls.Add(Me._Line5_26)
        Me._Frame1_3.Controls.Add(Me._LabValue1_629)
        Me._Frame1_3.Controls.Add(Me._LabValue1_628)
        Me._Frame1_3.Controls.Add(Me._LabValue1_627)
        Me._Frame1_3.Controls.Add(Me._LabValue1_626)
        Me._Frame1_3.Controls.Add(Me._LabValue1_625)
        Me._Frame1_3.Controls.Add(Me._LabValue1_624)
        Me._Frame1_3.Controls.Add(Me._LabValue1_623)
        Me._Frame1_3.Controls.Add(Me._LabValue1_622)
        Me._Frame1_3.Controls.Add(Me._LabValue1_621)
        Me._Frame1_3.Controls.Add(Me._LabValue1_620)
        Me._Frame1_3.Controls.Add(Me._LabValue1_619)
        Me._Frame1_3.Controls.Add(Me._LabValue1_618)
        Me._Frame1_3.Controls.Add(Me._LabValue1_617)
        Me._Frame1_3.Controls.Add(Me._LabValue1_616)
        Me._Frame1_3.Controls.Add(Me._LabValue1_615)
        Me._Frame1_3.Controls.Add(Me._LabValue1_614)
        Me._Frame1_3.Controls.Add(Me._LabValue1_613)
        Me._Frame1_3.Controls.Add(Me._LabValue1_612)
        Me._Frame1_3.Controls.Add(Me._LabValue1_611)
        Me._Frame1_3.Controls.Add(Me._LabValue1_610)
        Me._Frame1_3.Controls.Add(Me._LabValue1_609)
        Me._Frame1_3.Controls.Add(Me._LabValue1_608)
        Me._Frame1_3.Controls.Add(Me._LabValue1_607)
        Me._Frame1_3.Controls.Add(Me._LabValue1_606)
        Me._Frame1_3.Controls.Add(Me._LabValue1_605)
        Me._Frame1_3.Controls.Add(Me._LabValue1_604)
        Me._Frame1_3.Controls.Add(Me._LabValue1_603)
        Me._Frame1_3.Controls.Add(Me._LabValue1_602)
        Me._Frame1_3.Controls.Add(Me._LabValue1_601)
        Me._Frame1_3.Controls.Add(Me._LabValue1_600)
        Me._Frame1_3.Controls.Add(Me._LabValue1_599)
        Me._Frame1_3.Controls.Add(Me._LabValue1_598)
        Me._Frame1_3.Controls.Add(Me._LabValue1_597)
        Me._Frame1_3.Controls.Add(Me._LabValue1_596)
        Me._Frame1_3.Controls.Add(Me._LabValue1_595)
        Me._Frame1_3.Controls.Add(Me._LabValue1_594)
        Me._Frame1_3.Controls.Add(Me._LabValue1_593)
        Me._Frame1_3.Controls.Add(Me._LabValue1_592)
        Me._Frame1_3.Controls.Add(Me._LabValue1_591)
        Me._Frame1_3.Controls.Add(Me._LabValue1_590)
        Me._Frame1_3.Controls.Add(Me._LabValue1_589)
        Me._Frame1_3.Controls.Add(Me._LabValue1_588)
        Me._Frame1_3.Controls.Add(Me._LabValue1_587)
        Me._Frame1_3.Controls.Add(Me._LabValue1_586)
        Me._Frame1_3.Controls.Add(Me._LabValue1_585)
        Me._Frame1_3.Controls.Add(Me._LabValue1_584)
        Me._Frame1_3.Controls.Add(Me._LabValue1_583)
        Me._Frame1_3.Controls.Add(Me._LabValue1_582)
        Me._Frame1_3.Controls.Add(Me._LabValue1_581)
        Me._Frame1_3.Controls.Add(Me._LabValue1_580)
        Me._Frame1_3.Controls.Add(Me._LabValue1_579)
        Me._Frame1_3.Controls.Add(Me._LabValue1_578)
        Me._Frame1_3.Controls.Add(Me._LabValue1_577)
        Me._Frame1_3.Controls.Add(Me._LabValue1_576)
        Me._Frame1_3.Controls.Add(Me._LabValue1_575)
        Me._Frame1_3.Controls.Add(Me._LabValue1_574)
        Me._Frame1_3.Controls.Add(Me._LabValue1_573)
        Me._Frame1_3.Controls.Add(Me._LabValue1_572)
        Me._Frame1_3.Controls.Add(Me._LabValue1_571)
        Me._Frame1_3.Controls.Add(Me._LabValue1_570)
        Me._Frame1_3.Controls.Add(Me._LabValue1_569)
        Me._Frame1_3.Controls.Add(Me._LabValue1_568)
        Me._Frame1_3.Controls.Add(Me._LabValue1_567)
        Me._Frame1_3.Controls.Add(Me._LabValue1_566)
        Me._Frame1_3.Controls.Add(Me._LabValue1_565)
        Me._Frame1_3.Controls.Add(Me._LabValue1_564)
        Me._Frame1_3.Controls.Add(Me._LabValue1_563)
        Me._Frame1_3.Controls.Add(Me._LabValue1_562)
        Me._Frame1_3.Controls.Add(Me._LabValue1_561)
        Me._Frame1_3.Controls.Add(Me._LabValue1_560)
        Me._Frame1_3.Controls.Add(Me._LabValue1_559)
        Me._Frame1_3.Controls.Add(Me._LabValue1_558)
        Me._Frame1_3.Controls.Add(Me._LabValue1_557)
        Me._Frame1_3.Controls.Add(Me._LabValue1_556)
        Me._Frame1_3.Controls.Add(Me._LabValue1_555)
        Me._Frame1_3.Controls.Add(Me._LabValue1_554)
        Me._Frame1_3.Controls.Add(Me._LabValue1_553)
        Me._Frame1_3.Controls.Add(Me._LabValue1_552)
        Me._Frame1_3.Controls.Add(Me._LabValue1_551)
        Me._Frame1_3.Controls.Add(Me._LabValue1_550)
        Me._Frame1_3.Controls.Add(Me._LabValue1_549)
        Me._Frame1_3.Controls.Add(Me._LabValue1_548)
        Me._Frame1_3.Controls.Add(Me._LabValue1_547)
        Me._Frame1_3.Controls.Add(Me._LabValue1_546)
        Me._Frame1_3.Controls.Add(Me._LabValue1_545)
        Me._Frame1_3.Controls.Add(Me._LabValue1_544)
        Me._Frame1_3.Controls.Add(Me._LabValue1_543)
        Me._Frame1_3.Controls.Add(Me._LabValue1_542)
        Me._Frame1_3.Controls.Add(Me._LabValue1_541)
        Me._Frame1_3.Controls.Add(Me._LabValue1_540)
        Me._Frame1_3.Controls.Add(Me._LabValue1_539)
        Me._Frame1_3.Controls.Add(Me._LabValue1_538)
        Me._Frame1_3.Controls.Add(Me._LabValue1_537)
        Me._Frame1_3.Controls.Add(Me._LabValue1_536)
        Me._Frame1_3.Controls.Add(Me._LabValue1_535)
        Me._Frame1_3.Controls.Add(Me._LabValue1_534)
        Me._Frame1_3.Controls.Add(Me._LabValue1_533)
        Me._Frame1_3.Controls.Add(Me._LabValue1_532)
        Me._Frame1_3.Controls.Add(Me._LabValue1_531)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
        InitializeComponentPart11()
        InitializeComponentPart12()
        InitializeComponentPart13()
    End Sub
#End Region
End Class
