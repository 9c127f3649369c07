Partial Public Class Class_18599_5_2025

	''' <summary>
	''' Looks up one cell of a fixed table that has 51 outdoor-temperature classes (Grad 1 to 51)
	''' and 14 columns (Monat 0 to 13). Column 0 gives the class temperature, not a count, so the
	''' returned Single has two meanings depending on Monat. Columns 1 to 12 give the per-month
	''' frequency of the class, and column 13 gives the whole-year figure. Across all 51 classes the
	''' column-13 values add up to 8760, which is 365 × 24. Any edit to a monthly value therefore
	''' changes that grand total unless another cell is changed to offset it.
	''' </summary>
	Public Function theta_Anzahl_WP14825(ByVal Grad As Integer, ByVal Monat As Integer) As Single
		' No initial value is assigned, so anzahl starts at 0. A Grad outside 1..51 or a Monat
		' outside 0..13 matches no Case and returns 0 without any error. Negative and oversized
		' inputs behave the same way.
		Dim anzahl As Single
		' Each class sits exactly 16 below its column-0 temperature, so temperature = Grad - 16.
		' For example, Grad 1 is -15, Grad 16 is 0 and Grad 51 is 35. Adding or removing a class
		' in the middle would shift every later index and break that offset.
		Select Case Grad
			' Each Grad value has its own nested block with the same fourteen Monat cases. Every
			' frequency cell feeds two totals at once: the column-13 value of its class, and the
			' sum of its month over all classes. An edit that keeps one of these totals intact can
			' still break the other.
			Case Is = 1
				' "Case Is = n" is a plain equality test on the integer. Only the exact values 0
				' to 13 match, and there is no range or fall-through between cases.
				Select Case Monat
					' Column 0 of every class returns its temperature, here -15. The result is a
					' negative value that callers must not add into frequency sums.
					Case Is = 0 : anzahl = -15
					' Assigning Nothing to a Single stores 0. Every "Nothing" cell in this table
					' is therefore a zero frequency, not a missing or null marker. Callers cannot
					' tell these cells apart from unknown inputs.
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					' This annual cell is 0 through Nothing, which matches the sum of the twelve
					' zero months above it.
					Case Is = 13 : anzahl = Nothing
				End Select
			' Classes 1 and 2 have zero in every month and in the annual column, so only their
			' column-0 temperature is ever non-zero.
			Case Is = 2
				' Class 2 differs from class 1 only in its temperature, -14, which again equals
				' Grad - 16 (2 - 16).
				Select Case Monat
					Case Is = 0 : anzahl = -14
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					' This annual cell is also 0, so the 8760 grand total of column 13 comes
					' entirely from classes 3 to 51.
					Case Is = 13 : anzahl = Nothing
				End Select
			' Class 3 is the coldest class that has any occurrences. It appears only in month 1.
			Case Is = 3
				' Class 3, at temperature -13, opens the run of classes with a positive annual
				' cell. From here up to class 51, every column-13 value is greater than zero.
				Select Case Monat
					Case Is = 0 : anzahl = -13
					' Month 1 is non-zero on the unbroken run of classes 3 to 30, that is
					' temperatures -13 to 14. Over that run it adds up to 744, which is 31 × 24.
					Case Is = 1 : anzahl = 4
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					' Column 13 in every class equals the sum of its columns 1 to 12. Here that is
					' 4 = 4, and in class 6 it is 7 + 4 = 11. A changed monthly cell needs the
					' matching annual cell changed too, or the two results will disagree.
					Case Is = 13 : anzahl = 4
				End Select
			' Class 4 (temperature -12) has only a month-1 count, so its annual cell 7 simply
			' repeats that single value.
			Case Is = 4
				Select Case Monat
					Case Is = 0 : anzahl = -12
					Case Is = 1 : anzahl = 7
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 7
				End Select
			' Class 5 again has month 1 as its only non-zero month, so its annual 9 equals the
			' month-1 count 9.
			Case Is = 5
				Select Case Monat
					Case Is = 0 : anzahl = -11
					Case Is = 1 : anzahl = 9
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 9
				End Select
			' Class 6 is the first class with a count outside month 1, which it gets in month 12.
			Case Is = 6
				Select Case Monat
					Case Is = 0 : anzahl = -10
					Case Is = 1 : anzahl = 7
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					' Month 12 is non-zero on classes 6 to 29 and totals 744 = 31 × 24 over them.
					' Classes 6 to 10 contribute 4 + 3 + 4 + 4 + 11 = 26 of that.
					Case Is = 12 : anzahl = 4
					Case Is = 13 : anzahl = 11
				End Select
			' Class 7 gives 3 + 2 + 3 = 8 across months 1, 2 and 12, which matches its annual
			' cell.
			Case Is = 7
				Select Case Monat
					Case Is = 0 : anzahl = -9
					Case Is = 1 : anzahl = 3
					' Month 2 is non-zero on classes 7 to 33 and totals 672 = 28 × 24. That is the
					' smallest of the twelve monthly column totals.
					Case Is = 2 : anzahl = 2
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = 3
					Case Is = 13 : anzahl = 8
				End Select
			' Class 8 sums to 11 + 4 + 4 = 19 over months 1, 2 and 12.
			Case Is = 8
				Select Case Monat
					Case Is = 0 : anzahl = -8
					Case Is = 1 : anzahl = 11
					Case Is = 2 : anzahl = 4
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = 4
					Case Is = 13 : anzahl = 19
				End Select
			' Class 9 gives 23 + 1 + 4 = 28, and most of it comes from month 1.
			Case Is = 9
				Select Case Monat
					Case Is = 0 : anzahl = -7
					Case Is = 1 : anzahl = 23
					Case Is = 2 : anzahl = 1
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = 4
					Case Is = 13 : anzahl = 28
				End Select
			' Class 10 gives 18 + 11 + 11 = 40.
			Case Is = 10
				Select Case Monat
					Case Is = 0 : anzahl = -6
					Case Is = 1 : anzahl = 18
					Case Is = 2 : anzahl = 11
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = 11
					Case Is = 13 : anzahl = 40
				End Select
			' Class 11 (temperature -5) is the first class with counts in months 3 and 11.
			Case Is = 11
				Select Case Monat
					Case Is = 0 : anzahl = -5
					Case Is = 1 : anzahl = 27
					Case Is = 2 : anzahl = 25
					' Month 3 is non-zero on classes 11 to 35, temperatures -5 to 19, and totals
					' 744 = 31 × 24.
					Case Is = 3 : anzahl = 6
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					' Month 11 is non-zero on classes 11 to 29 and totals 720 = 30 × 24.
					Case Is = 11 : anzahl = 12
					Case Is = 12 : anzahl = 46
					' Worked check for class 11: 27 + 25 + 6 + 12 + 46 = 116.
					Case Is = 13 : anzahl = 116
				End Select
			' Class 12 gives 28 + 28 + 14 + 11 + 38 = 119.
			Case Is = 12
				Select Case Monat
					Case Is = 0 : anzahl = -4
					Case Is = 1 : anzahl = 28
					Case Is = 2 : anzahl = 28
					Case Is = 3 : anzahl = 14
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = 11
					Case Is = 12 : anzahl = 38
					Case Is = 13 : anzahl = 119
				End Select
			' Class 13 gives 20 + 18 + 21 + 4 + 10 + 44 = 117.
			Case Is = 13
				Select Case Monat
					Case Is = 0 : anzahl = -3
					Case Is = 1 : anzahl = 20
					Case Is = 2 : anzahl = 18
					Case Is = 3 : anzahl = 21
					' Month 4 is non-zero on classes 13 to 38 and totals 720 = 30 × 24.
					Case Is = 4 : anzahl = 4
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = 10
					Case Is = 12 : anzahl = 44
					Case Is = 13 : anzahl = 117
				End Select
			' Class 14 gives 45 + 32 + 28 + 6 + 28 + 49 = 188.
			Case Is = 14
				Select Case Monat
					Case Is = 0 : anzahl = -2
					Case Is = 1 : anzahl = 45
					Case Is = 2 : anzahl = 32
					Case Is = 3 : anzahl = 28
					Case Is = 4 : anzahl = 6
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = 28
					Case Is = 12 : anzahl = 49
					Case Is = 13 : anzahl = 188
				End Select
			' Class 15 gives 85 + 50 + 36 + 5 + 5 + 35 + 102 = 318. Its month-12 value 102 is the
			' largest cell of month 12.
			Case Is = 15
				Select Case Monat
					Case Is = 0 : anzahl = -1
					Case Is = 1 : anzahl = 85
					Case Is = 2 : anzahl = 50
					Case Is = 3 : anzahl = 36
					Case Is = 4 : anzahl = 5
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					' Month 10 is non-zero on classes 15 to 39 and totals 744 = 31 × 24.
					Case Is = 10 : anzahl = 5
					Case Is = 11 : anzahl = 35
					Case Is = 12 : anzahl = 102
					Case Is = 13 : anzahl = 318
				End Select
			' Class 16 is the one whose temperature is 0. A call with Monat 0 here returns the
			' same value as an out-of-range Grad or Monat, so a zero result does not show whether
			' the input was known.
			Case Is = 16
				Select Case Monat
					' The class temperature here is 0. This is the value that coincides with the
					' default returned for unmatched input.
					Case Is = 0 : anzahl = 0
					' The values 98 and 89 of class 16 are the largest cells of months 1 and 2
					' respectively.
					Case Is = 1 : anzahl = 98
					Case Is = 2 : anzahl = 89
					Case Is = 3 : anzahl = 25
					Case Is = 4 : anzahl = 12
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = 12
					Case Is = 11 : anzahl = 81
					Case Is = 12 : anzahl = 79
					' Class 16 has the largest annual value in the table: 98 + 89 + 25 + 12 + 12 +
					' 81 + 79 = 396.
					Case Is = 13 : anzahl = 396
				End Select
			' Class 17 is the first class with a positive temperature, 1. Its row gives 63 + 86 +
			' 40 + 19 + 21 + 53 + 53 = 335.
			Case Is = 17
				Select Case Monat
					Case Is = 0 : anzahl = 1
					Case Is = 1 : anzahl = 63
					Case Is = 2 : anzahl = 86
					Case Is = 3 : anzahl = 40
					Case Is = 4 : anzahl = 19
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = 21
					Case Is = 11 : anzahl = 53
					Case Is = 12 : anzahl = 53
					Case Is = 13 : anzahl = 335
				End Select
			' Class 18 gives 59 + 75 + 70 + 26 + 3 + 22 + 46 + 39 = 340.
			Case Is = 18
				Select Case Monat
					Case Is = 0 : anzahl = 2
					Case Is = 1 : anzahl = 59
					Case Is = 2 : anzahl = 75
					Case Is = 3 : anzahl = 70
					Case Is = 4 : anzahl = 26
					' Month 5 is non-zero on classes 18 to 45, temperatures 2 to 29, and totals
					' 744 = 31 × 24.
					Case Is = 5 : anzahl = 3
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = 22
					Case Is = 11 : anzahl = 46
					Case Is = 12 : anzahl = 39
					Case Is = 13 : anzahl = 340
				End Select
			' Class 19 gives 25 + 49 + 66 + 38 + 4 + 17 + 38 + 30 = 267.
			Case Is = 19
				Select Case Monat
					Case Is = 0 : anzahl = 3
					Case Is = 1 : anzahl = 25
					Case Is = 2 : anzahl = 49
					Case Is = 3 : anzahl = 66
					Case Is = 4 : anzahl = 38
					Case Is = 5 : anzahl = 4
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = 17
					Case Is = 11 : anzahl = 38
					Case Is = 12 : anzahl = 30
					Case Is = 13 : anzahl = 267
				End Select
			' Class 20 gives 16 + 55 + 72 + 35 + 5 + 16 + 37 + 72 = 308.
			Case Is = 20
				Select Case Monat
					Case Is = 0 : anzahl = 4
					Case Is = 1 : anzahl = 16
					Case Is = 2 : anzahl = 55
					Case Is = 3 : anzahl = 72
					Case Is = 4 : anzahl = 35
					Case Is = 5 : anzahl = 5
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = 16
					Case Is = 11 : anzahl = 37
					Case Is = 12 : anzahl = 72
					Case Is = 13 : anzahl = 308
				End Select
			' Class 21 has nine non-zero months, all but 6, 7 and 8, which sum to 16 + 29 + 61 +
			' 43 + 6 + 13 + 29 + 54 + 58 = 309.
			Case Is = 21
				Select Case Monat
					Case Is = 0 : anzahl = 5
					Case Is = 1 : anzahl = 16
					Case Is = 2 : anzahl = 29
					Case Is = 3 : anzahl = 61
					Case Is = 4 : anzahl = 43
					Case Is = 5 : anzahl = 6
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					' Month 9 is non-zero on classes 21 to 44 and totals 720 = 30 × 24.
					Case Is = 9 : anzahl = 13
					Case Is = 10 : anzahl = 29
					Case Is = 11 : anzahl = 54
					Case Is = 12 : anzahl = 58
					Case Is = 13 : anzahl = 309
				End Select
			Case Is = 22
				Select Case Monat
					Case Is = 0 : anzahl = 6
					Case Is = 1 : anzahl = 32
					Case Is = 2 : anzahl = 34
					Case Is = 3 : anzahl = 58
					Case Is = 4 : anzahl = 49
					Case Is = 5 : anzahl = 18
					' Month 6 is non-zero on classes 22 to 43 and totals 720 = 30 × 24.
					Case Is = 6 : anzahl = 5
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = 13
					Case Is = 10 : anzahl = 47
					Case Is = 11 : anzahl = 102
					Case Is = 12 : anzahl = 50
					' Worked check for class 22: 32 + 34 + 58 + 49 + 18 + 5 + 13 + 47 + 102 + 50 =
					' 408. This is the highest annual figure among the classes at or above
					' temperature 1.
					Case Is = 13 : anzahl = 408
				End Select
			Case Is = 23
				Select Case Monat
					Case Is = 0 : anzahl = 7
					Case Is = 1 : anzahl = 38
					' Month 2 drops to 8 here, between 34 in class 22 and 17 in class 24. The
					' counts in a column are not monotonic across neighbouring classes.
					Case Is = 2 : anzahl = 8
					Case Is = 3 : anzahl = 62
					Case Is = 4 : anzahl = 65
					Case Is = 5 : anzahl = 24
					Case Is = 6 : anzahl = 12
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = 16
					Case Is = 10 : anzahl = 52
					Case Is = 11 : anzahl = 82
					Case Is = 12 : anzahl = 17
					' Worked check for class 23: 38 + 8 + 62 + 65 + 24 + 12 + 16 + 52 + 82 + 17 =
					' 376.
					Case Is = 13 : anzahl = 376
				End Select
			' Class 24 gives 28 + 17 + 58 + 43 + 35 + 17 + 17 + 49 + 31 + 12 = 307.
			Case Is = 24
				Select Case Monat
					Case Is = 0 : anzahl = 8
					Case Is = 1 : anzahl = 28
					Case Is = 2 : anzahl = 17
					Case Is = 3 : anzahl = 58
					Case Is = 4 : anzahl = 43
					Case Is = 5 : anzahl = 35
					Case Is = 6 : anzahl = 17
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = Nothing
					Case Is = 9 : anzahl = 17
					Case Is = 10 : anzahl = 49
					Case Is = 11 : anzahl = 31
					Case Is = 12 : anzahl = 12
					Case Is = 13 : anzahl = 307
				End Select
			' Class 25 has eleven non-zero months, with only month 7 at zero. They sum to 33 + 20
			' + 36 + 47 + 56 + 28 + 1 + 27 + 74 + 26 + 17 = 365.
			Case Is = 25
				Select Case Monat
					Case Is = 0 : anzahl = 9
					Case Is = 1 : anzahl = 33
					Case Is = 2 : anzahl = 20
					Case Is = 3 : anzahl = 36
					Case Is = 4 : anzahl = 47
					Case Is = 5 : anzahl = 56
					Case Is = 6 : anzahl = 28
					Case Is = 7 : anzahl = Nothing
					' Month 8 is non-zero on classes 25 to 51, starting with this 1, and totals
					' 744 = 31 × 24.
					Case Is = 8 : anzahl = 1
					Case Is = 9 : anzahl = 27
					Case Is = 10 : anzahl = 74
					Case Is = 11 : anzahl = 26
					Case Is = 12 : anzahl = 17
					Case Is = 13 : anzahl = 365
				End Select
			' Class 26 is the first class with a non-zero value in all twelve monthly columns.
			Case Is = 26
				Select Case Monat
					Case Is = 0 : anzahl = 10
					Case Is = 1 : anzahl = 29
					Case Is = 2 : anzahl = 10
					Case Is = 3 : anzahl = 17
					Case Is = 4 : anzahl = 41
					Case Is = 5 : anzahl = 57
					Case Is = 6 : anzahl = 28
					' Month 7 is non-zero on classes 26 to 50 and totals 744 = 31 × 24. Class 51
					' has zero in month 7 even though it has a count in month 8.
					Case Is = 7 : anzahl = 7
					Case Is = 8 : anzahl = 5
					Case Is = 9 : anzahl = 48
					Case Is = 10 : anzahl = 71
					Case Is = 11 : anzahl = 24
					Case Is = 12 : anzahl = 7
					' Worked check for class 26: 29 + 10 + 17 + 41 + 57 + 28 + 7 + 5 + 48 + 71 +
					' 24 + 7 = 344.
					Case Is = 13 : anzahl = 344
				End Select
			' Class 27 gives 15 + 13 + 18 + 47 + 48 + 24 + 17 + 20 + 60 + 77 + 23 + 2 = 364.
			Case Is = 27
				Select Case Monat
					Case Is = 0 : anzahl = 11
					Case Is = 1 : anzahl = 15
					Case Is = 2 : anzahl = 13
					Case Is = 3 : anzahl = 18
					Case Is = 4 : anzahl = 47
					Case Is = 5 : anzahl = 48
					Case Is = 6 : anzahl = 24
					Case Is = 7 : anzahl = 17
					Case Is = 8 : anzahl = 20
					Case Is = 9 : anzahl = 60
					Case Is = 10 : anzahl = 77
					Case Is = 11 : anzahl = 23
					Case Is = 12 : anzahl = 2
					Case Is = 13 : anzahl = 364
				End Select
			' Class 28 gives 1 + 4 + 13 + 39 + 52 + 49 + 25 + 20 + 71 + 65 + 15 + 2 = 356.
			Case Is = 28
				Select Case Monat
					Case Is = 0 : anzahl = 12
					Case Is = 1 : anzahl = 1
					Case Is = 2 : anzahl = 4
					Case Is = 3 : anzahl = 13
					Case Is = 4 : anzahl = 39
					Case Is = 5 : anzahl = 52
					Case Is = 6 : anzahl = 49
					Case Is = 7 : anzahl = 25
					Case Is = 8 : anzahl = 20
					Case Is = 9 : anzahl = 71
					Case Is = 10 : anzahl = 65
					Case Is = 11 : anzahl = 15
					Case Is = 12 : anzahl = 2
					Case Is = 13 : anzahl = 356
				End Select
			' Class 29 is the last class with counts in all twelve months. It gives 2 + 3 + 10 +
			' 42 + 60 + 46 + 26 + 21 + 66 + 76 + 12 + 1 = 365, and its 12 and 1 close months 11
			' and 12.
			Case Is = 29
				Select Case Monat
					Case Is = 0 : anzahl = 13
					Case Is = 1 : anzahl = 2
					Case Is = 2 : anzahl = 3
					Case Is = 3 : anzahl = 10
					Case Is = 4 : anzahl = 42
					Case Is = 5 : anzahl = 60
					Case Is = 6 : anzahl = 46
					Case Is = 7 : anzahl = 26
					Case Is = 8 : anzahl = 21
					Case Is = 9 : anzahl = 66
					Case Is = 10 : anzahl = 76
					Case Is = 11 : anzahl = 12
					Case Is = 12 : anzahl = 1
					Case Is = 13 : anzahl = 365
				End Select
			' From class 30 onward, months 11 and 12 are always zero. From class 31 onward, month
			' 1 is zero as well.
			Case Is = 30
				Select Case Monat
					Case Is = 0 : anzahl = 14
					' This 2 is the last non-zero cell of month 1 and completes that column's 744.
					Case Is = 1 : anzahl = 2
					Case Is = 2 : anzahl = 1
					Case Is = 3 : anzahl = 12
					Case Is = 4 : anzahl = 30
					Case Is = 5 : anzahl = 46
					Case Is = 6 : anzahl = 58
					Case Is = 7 : anzahl = 35
					Case Is = 8 : anzahl = 41
					Case Is = 9 : anzahl = 51
					Case Is = 10 : anzahl = 43
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					' Worked check for class 30: 2 + 1 + 12 + 30 + 46 + 58 + 35 + 41 + 51 + 43 =
					' 319.
					Case Is = 13 : anzahl = 319
				End Select
			' Class 31 gives 3 + 9 + 34 + 45 + 67 + 43 + 77 + 59 + 30 = 367. That is higher than
			' class 30 even though it has no month-1 count.
			Case Is = 31
				Select Case Monat
					Case Is = 0 : anzahl = 15
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = 3
					Case Is = 3 : anzahl = 9
					Case Is = 4 : anzahl = 34
					Case Is = 5 : anzahl = 45
					Case Is = 6 : anzahl = 67
					Case Is = 7 : anzahl = 43
					Case Is = 8 : anzahl = 77
					Case Is = 9 : anzahl = 59
					Case Is = 10 : anzahl = 30
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 367
				End Select
			' Class 32 gives 2 + 3 + 28 + 51 + 48 + 68 + 89 + 69 + 15 = 373. Its month-8 value 89
			' is the largest cell of month 8.
			Case Is = 32
				Select Case Monat
					Case Is = 0 : anzahl = 16
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = 2
					Case Is = 3 : anzahl = 3
					Case Is = 4 : anzahl = 28
					Case Is = 5 : anzahl = 51
					Case Is = 6 : anzahl = 48
					Case Is = 7 : anzahl = 68
					Case Is = 8 : anzahl = 89
					Case Is = 9 : anzahl = 69
					Case Is = 10 : anzahl = 15
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 373
				End Select
			' Class 33 gives 3 + 4 + 17 + 50 + 46 + 70 + 77 + 56 + 10 = 333. Its month-2 value 3
			' is the final cell of that column and completes the 672.
			Case Is = 33
				Select Case Monat
					Case Is = 0 : anzahl = 17
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = 3
					Case Is = 3 : anzahl = 4
					Case Is = 4 : anzahl = 17
					Case Is = 5 : anzahl = 50
					Case Is = 6 : anzahl = 46
					Case Is = 7 : anzahl = 70
					Case Is = 8 : anzahl = 77
					Case Is = 9 : anzahl = 56
					Case Is = 10 : anzahl = 10
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 333
				End Select
			' Class 34 gives 4 + 20 + 29 + 41 + 84 + 72 + 47 + 5 = 302. Its month-7 value 84 is
			' the largest cell of month 7.
			Case Is = 34
				Select Case Monat
					Case Is = 0 : anzahl = 18
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = 4
					Case Is = 4 : anzahl = 20
					Case Is = 5 : anzahl = 29
					Case Is = 6 : anzahl = 41
					Case Is = 7 : anzahl = 84
					Case Is = 8 : anzahl = 72
					Case Is = 9 : anzahl = 47
					Case Is = 10 : anzahl = 5
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 302
				End Select
			' Class 35 gives 1 + 10 + 30 + 33 + 69 + 58 + 29 + 2 = 232. Its month-3 value 1 is the
			' last non-zero cell of month 3.
			Case Is = 35
				Select Case Monat
					Case Is = 0 : anzahl = 19
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = 1
					Case Is = 4 : anzahl = 10
					Case Is = 5 : anzahl = 30
					Case Is = 6 : anzahl = 33
					Case Is = 7 : anzahl = 69
					Case Is = 8 : anzahl = 58
					Case Is = 9 : anzahl = 29
					Case Is = 10 : anzahl = 2
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 232
				End Select
			' From class 36 onward, months 1 to 3 are always zero. From class 39 onward, month 4
			' is also zero.
			Case Is = 36
				' Class 36 gives 8 + 28 + 33 + 56 + 52 + 18 + 1 = 196.
				Select Case Monat
					Case Is = 0 : anzahl = 20
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = 8
					Case Is = 5 : anzahl = 28
					Case Is = 6 : anzahl = 33
					Case Is = 7 : anzahl = 56
					Case Is = 8 : anzahl = 52
					Case Is = 9 : anzahl = 18
					Case Is = 10 : anzahl = 1
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 196
				End Select
			' Class 37 gives 8 + 26 + 30 + 45 + 47 + 20 + 1 = 177.
			Case Is = 37
				Select Case Monat
					Case Is = 0 : anzahl = 21
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = 8
					Case Is = 5 : anzahl = 26
					Case Is = 6 : anzahl = 30
					Case Is = 7 : anzahl = 45
					Case Is = 8 : anzahl = 47
					Case Is = 9 : anzahl = 20
					Case Is = 10 : anzahl = 1
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 177
				End Select
			' Class 38 gives 4 + 22 + 31 + 44 + 36 + 20 + 1 = 158. Its month-4 value 4 is the last
			' non-zero cell of month 4 and completes that column's 720.
			Case Is = 38
				Select Case Monat
					Case Is = 0 : anzahl = 22
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = 4
					Case Is = 5 : anzahl = 22
					Case Is = 6 : anzahl = 31
					Case Is = 7 : anzahl = 44
					Case Is = 8 : anzahl = 36
					Case Is = 9 : anzahl = 20
					Case Is = 10 : anzahl = 1
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 158
				End Select
			' Class 39 gives 14 + 27 + 36 + 27 + 7 + 3 = 114. Its month-10 value 3 closes month
			' 10, which is zero from class 40 onward.
			Case Is = 39
				Select Case Monat
					Case Is = 0 : anzahl = 23
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = 14
					Case Is = 6 : anzahl = 27
					Case Is = 7 : anzahl = 36
					Case Is = 8 : anzahl = 27
					Case Is = 9 : anzahl = 7
					Case Is = 10 : anzahl = 3
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 114
				End Select
			' Class 40 gives 8 + 30 + 27 + 20 + 7 = 92. From here to class 45, only months 5 to 9
			' hold non-zero cells.
			Case Is = 40
				Select Case Monat
					Case Is = 0 : anzahl = 24
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = 8
					Case Is = 6 : anzahl = 30
					Case Is = 7 : anzahl = 27
					Case Is = 8 : anzahl = 20
					Case Is = 9 : anzahl = 7
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 92
				End Select
			' Class 41 gives 7 + 32 + 24 + 21 + 1 = 85.
			Case Is = 41
				Select Case Monat
					Case Is = 0 : anzahl = 25
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = 7
					Case Is = 6 : anzahl = 32
					Case Is = 7 : anzahl = 24
					Case Is = 8 : anzahl = 21
					Case Is = 9 : anzahl = 1
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 85
				End Select
			' Class 42 gives 6 + 18 + 22 + 14 + 1 = 61.
			Case Is = 42
				Select Case Monat
					Case Is = 0 : anzahl = 26
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = 6
					Case Is = 6 : anzahl = 18
					Case Is = 7 : anzahl = 22
					Case Is = 8 : anzahl = 14
					Case Is = 9 : anzahl = 1
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 61
				End Select
			' Class 43 gives 6 + 17 + 14 + 15 + 2 = 54. Its month-6 value 17 is the last non-zero
			' cell of month 6 and completes that column's 720.
			Case Is = 43
				Select Case Monat
					Case Is = 0 : anzahl = 27
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = 6
					Case Is = 6 : anzahl = 17
					Case Is = 7 : anzahl = 14
					Case Is = 8 : anzahl = 15
					Case Is = 9 : anzahl = 2
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 54
				End Select
			' In classes 44 and 45, month 6 is zero even though months 5, 7 and 8 are not. The sum
			' for class 44 is 6 + 8 + 8 + 2 = 24.
			Case Is = 44
				Select Case Monat
					Case Is = 0 : anzahl = 28
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = 6
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = 8
					Case Is = 8 : anzahl = 8
					' This 2 is the last non-zero cell of month 9 and completes that column's 720.
					Case Is = 9 : anzahl = 2
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 24
				End Select
			' Class 45 gives 2 + 7 + 5 = 14. Its month-5 value 2 is the last non-zero cell of
			' month 5 and completes that column's 744.
			Case Is = 45
				Select Case Monat
					Case Is = 0 : anzahl = 29
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = 2
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = 7
					Case Is = 8 : anzahl = 5
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 14
				End Select
			' From class 46 onward, only months 7 and 8 are ever non-zero. The annual value is
			' their sum, for example 4 + 3 = 7 here.
			Case Is = 46
				Select Case Monat
					Case Is = 0 : anzahl = 30
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = 4
					Case Is = 8 : anzahl = 3
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 7
				End Select
			' Class 47 gives 3 + 2 = 5 over months 7 and 8.
			Case Is = 47
				Select Case Monat
					Case Is = 0 : anzahl = 31
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = 3
					Case Is = 8 : anzahl = 2
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 5
				End Select
			' Class 48 gives 4 + 3 = 7 over months 7 and 8.
			Case Is = 48
				Select Case Monat
					Case Is = 0 : anzahl = 32
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = 4
					Case Is = 8 : anzahl = 3
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 7
				End Select
			' Class 49 gives 5 + 3 = 8 over months 7 and 8.
			Case Is = 49
				Select Case Monat
					Case Is = 0 : anzahl = 33
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = 5
					Case Is = 8 : anzahl = 3
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 8
				End Select
			' Class 50 gives 1 + 5 = 6. The 1 is the final cell of month 7 and completes that
			' column's 744.
			Case Is = 50
				Select Case Monat
					Case Is = 0 : anzahl = 34
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = 1
					Case Is = 8 : anzahl = 5
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					Case Is = 13 : anzahl = 6
				End Select
			' Class 51 (temperature 35) is the warmest class. Its only occurrence is in month 8,
			' so the annual value is 2. A Grad of 52 or more falls through to the default 0.
			Case Is = 51
				Select Case Monat
					Case Is = 0 : anzahl = 35
					Case Is = 1 : anzahl = Nothing
					Case Is = 2 : anzahl = Nothing
					Case Is = 3 : anzahl = Nothing
					Case Is = 4 : anzahl = Nothing
					Case Is = 5 : anzahl = Nothing
					Case Is = 6 : anzahl = Nothing
					Case Is = 7 : anzahl = Nothing
					Case Is = 8 : anzahl = 2
					Case Is = 9 : anzahl = Nothing
					Case Is = 10 : anzahl = Nothing
					Case Is = 11 : anzahl = Nothing
					Case Is = 12 : anzahl = Nothing
					' Adding the column-13 values from class 1 upward gives 8758 after class 50,
					' and this 2 brings the total to exactly 8760. That matches the twelve monthly
					' totals, 744 + 672 + 744 + 720 + 744 + 720 + 744 + 744 + 720 + 744 + 720 +
					' 744 = 8760. Single holds integers of this size exactly, so such sums are not
					' rounded.
					Case Is = 13 : anzahl = 2
				End Select
		End Select
		' The result is either a temperature (Monat 0), a frequency (Monat 1 to 13) or 0 for
		' unmatched input. The Single return type carries whole numbers only, because every table
		' entry is an integer.
		Return anzahl
	End Function

End Class
