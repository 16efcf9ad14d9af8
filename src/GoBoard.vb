''' <summary>
''' Tracks stones, groups and liberties on a 19 by 19 Go board whose points are numbered row by row,
''' from 0 at the top left to 360 at the bottom right. Adds places a stone: surround finds its
''' neighbors, preserch splits them into same-color and opposite-color lists, torareCheck takes
''' liberties from the opposite stones and reports captures, and rentsuika plus a recount joins the
''' new stone into a group. Captured stones are not removed at once; Adds raises getReady with their
''' number, and each Gets call with flag 0 hands one out and undoes its side and liberty
''' bookkeeping. Gets with flag 1 removes a named stone instead. All methods share class-level
''' scratch fields (wind, cola, kmax, indm, indn and the counts) that each surround or preserch call
''' overwrites, so their contents must be used before the next such call.
''' </summary>
Friend Class GoBoard
    '型宣言の作成

    Private Structure GStatus
        ''' <summary>
        ''' The rengrp row of the group this stone belongs to; 0 means a lone stone or an empty
        ''' point, since row 0 of rengrp holds the capture record and group ids run from 1 to 200.
        ''' </summary>
        Dim _groupId As Short
        ''' <summary>
        ''' Bit &amp;H80 marks a stone and &amp;H40 a stone of color 1; the low four bits mark sides
        ''' blocked by the edge or by any stone: &amp;H8 up, &amp;H4 down, &amp;H2 left, &amp;H1
        ''' right. A top-left corner point starts with &amp;HA, and all four low bits set means no
        ''' free side.
        ''' </summary>
        Dim statusByte As Byte
    End Structure
    '配列の宣言/初期化
    Private gs(362) As GStatus

    ''' <summary>
    ''' One row per group: column 0 is its liberty count, column 1 its stone count n, and columns 2
    ''' to n+1 its stone indices, newest last. Row 0 is the capture record that Adds fills and Gets
    ''' drains: column 0 the stones still to take, column 1 the number of captured groups, and
    ''' columns from 2 their ids.
    ''' </summary>
    Private rengrp(200, 200) As Short
    ''' <summary>
    ''' Scratch list for the liberty recount in Adds: the distinct empty points counted so far,
    ''' after a sentinel 361 in slot 0 that no neighbor index can equal.
    ''' </summary>
    Private fredeg(200) As Short
    ''' <summary>
    ''' Lone stones captured by the last Adds with flag 0: kc(0) is how many are left to hand out
    ''' and kc(1) upward their indices; Gets pops from the top.
    ''' </summary>
    Private kc(5) As Short
    ''' <summary>
    ''' Free sides left on each same-color neighbor, parallel to indm; frm(0) seeds a new group's
    ''' liberties in rentsuika.
    ''' </summary>
    Private frm(4) As Short
    ''' <summary>
    ''' Free sides left on each opposite-color neighbor, parallel to indn, counted as for frm.
    ''' </summary>
    Private frn(4) As Short

    ''' <summary>
    ''' Next rengrp row rentsuika tries for a new group, cycling through 1 to 200.
    ''' </summary>
    Private CNT As Short
    ''' <summary>
    ''' Count of same-color neighbors preserch stored in indm, dirm and frm.
    ''' </summary>
    Private mc As Short
    ''' <summary>
    ''' Count of opposite-color neighbors preserch stored in indn, dirn and frn.
    ''' </summary>
    Private nc As Short
    ''' <summary>
    ''' Last valid slot of wind, wdir and cola as set by surround: 1 at a corner, 2 on an edge, 3
    ''' inside.
    ''' </summary>
    Private kmax As Short
    Private amax1 As Short
    Private amax2 As Short
    ''' <summary>
    ''' Free sides of the stone being placed: 4 minus its blocked-side bits.
    ''' </summary>
    Private fg As Short
    ''' <summary>
    ''' Distinct empty points found by the recount in Adds; becomes the group's liberty count.
    ''' </summary>
    Private freng As Short
    Private frenLen As Short

    ''' <summary>
    ''' Orthogonal neighbors of the last point passed to surround, slots 0 to kmax.
    ''' </summary>
    Private wind(4) As Short
    ''' <summary>
    ''' For each wind entry, the bit of that neighbor's side facing the point: 1 when the neighbor
    ''' is to the left, 2 to the right, 4 above, 8 below.
    ''' </summary>
    Private wdir(4) As Short
    Private aind0(12) As Short
    Private aind1(12) As Short
    Private aind2(12) As Short
    ''' <summary>
    ''' Color bit (&amp;H40 or 0) of each wind entry; an empty point also reads 0, so preserch tests
    ''' &amp;H80 first.
    ''' </summary>
    Private cola(4) As Byte

    ''' <summary>
    ''' Same-color neighbor indices from preserch, with their wdir values in dirm.
    ''' </summary>
    Private indm(4) As Short
    ''' <summary>
    ''' Opposite-color neighbor indices from preserch, with their wdir values in dirn.
    ''' </summary>
    Private indn(4) As Short
    Private dirm(4) As Short
    Private dirn(4) As Short

    ''' <summary>
    ''' Point played by the last Adds with flag 0 that captured exactly one lone stone, or -1 after
    ''' any other Adds; the next single capture is compared with it.
    ''' </summary>
    Private kou As Short

    ''' <summary>
    ''' Raised by Adds with the total of captured stones, which is how many Gets calls with flag 0
    ''' will return a captured stone.
    ''' </summary>
    Public Event getReady(ByRef count As Short)
    ''' <summary>
    ''' Raised by Adds with 1 when a flag-0 move leaves its stone or group with no liberty and
    ''' captures nothing, and with 2 when it captures one lone stone lying on the point stored in
    ''' kou.
    ''' </summary>
    Public Event doHansoku(ByRef e As Short)

    ''' <summary>
    ''' Places a stone of color col (0 or 1) at Index and updates sides, groups and liberties. With
    ''' flag 0 it also records captures, checks both fouls and sets kou; with any other flag
    ''' opposite neighbors still lose liberties, but nothing is recorded, no event fires and kou
    ''' becomes -1.
    ''' </summary>
    Public Sub Adds(ByRef Index As Short, ByRef col As Short, ByRef flag As Short)
        Dim grp As Short
        Dim n1, tor1, tor1_i, i, j, d As Short
        Dim tory(4) As Short, tore(4) As Short
        Dim mh, mp As Short
        Dim mi, grp_backup, id As Short
        Dim snum As Boolean
        Dim sig As Byte
        Dim calc As Integer
        Dim frenCount As Integer
        Dim flag_db As Boolean

        snum = False
        flag_db = False
        i = Index
        ' The point is marked occupied first so the liberty recount below does not count it as
        ' empty next to its own group.
        gs(i).statusByte = gs(i).statusByte Or &H80S

        If col = 1 Then gs(i).statusByte = gs(i).statusByte Or &H40S

        ' surround sets this point's edge bits and fills wind and cola; preserch (Utsu 1) then
        ' blocks the facing sides between it and each neighboring stone and splits the neighbors
        ' into indm and indn.
        surround(i)

        ''''''''''''''''''''
        '' 隣接石の探索  ''
        ''''''''''''''''''''
        preserch(i, kmax, col, 1)

        ''''''''''''''''''''
        '' 取戦  ''
        ''''''''''''''''''''
        n1 = 0
        tor1_i = 0
        ' Both capture records are reset; Gets reads only up to kc(0) and rengrp(0, 1), so older
        ' entries past those counts are not read.
        kc(0) = 0

        rengrp(0, 0) = 0
        rengrp(0, 1) = 0

        If nc > 1 Then
            For j = 0 To nc - 1
                grp = gs(indn(j))._groupId
                mi = 0
                ' Stops at the first entry in the same group, which is j itself when none before is.
                While grp <> gs(indn(mi))._groupId
                    If mi = j Then Exit While
                    mi = mi + 1
                End While

                ' An enemy group touching the new stone on several sides loses only one liberty,
                ' yet torareCheck subtracts one per side. This adds one back when an earlier entry
                ' is in the same group as entry j.
                If mi < j And grp <> 0 Then
                    ' Example: neighbors of groups 5, 5, 7 give entry 1 a match at entry 0, so
                    ' group 5 gets one back and ends up one liberty down instead of two.
                    rengrp(grp, 0) += 1

                End If
            Next j

        End If

        If nc > 0 Then
            For j = 0 To nc - 1

                ' torareCheck runs whatever the flag, so opposite liberties drop even when nothing
                ' is recorded.
                tor1 = torareCheck(indn(j), dirn(j))

                If tor1 < -100 And flag = 0 Then

                    ' tor1 is the captured stone's index minus 500, so adding 500 restores it; a
                    ' stone at 20 comes back as -480 and kc gets 20.
                    kc(n1 + 1) = tor1 + 500
                    kc(0) = kc(0) + 1

                    n1 += 1
                    ' flag_db notes that the move captured, which excuses a zero-liberty result
                    ' from the suicide check below.
                    flag_db = True

                ElseIf tor1 > 0 And flag = 0 Then

                    ' A group whose liberties reached 0: its id goes to tory and its stone count
                    ' to tore.
                    tory(tor1_i) = tor1
                    tore(tor1_i) = rengrp(tory(tor1_i), 1)
                    tor1_i = tor1_i + 1
                    flag_db = True

                ElseIf tor1 = -10 And flag = 0 Then

                End If
            Next j

            ' Copies the captured groups into row 0, entering and counting a group met through
            ' several neighbors only once.
            If tor1_i > 0 Then
                rengrp(0, 0) = tore(0)
                rengrp(0, 1) = 1
                rengrp(0, 2) = tory(0)

                For d = 1 To tor1_i - 1
                    For j = 0 To d - 1
                        If tory(d) = tory(j) Then Exit For
                    Next j

                    ' The inner loop ends with j equal to d only when no earlier entry matched.
                    ' Example: tory 5, 5 with 3 stones gives rengrp(0, 0) = 3 and rengrp(0, 1) =
                    ' 1.
                    If j = d Then
                        rengrp(0, 0) += tore(d)
                        rengrp(0, 1) += 1
                        rengrp(0, d + 2) = tory(d)
                    End If
                Next d
            End If
        End If

        ''''''''''''''''''''
        ''  連
        ''''''''''''''''''''

        fg = 4

        ' Starts from 4 and drops one per side blocked by an edge (surround) or a stone
        ' (preserch).
        If (gs(i).statusByte And &H8) = &H8 Then fg -= 1
        If (gs(i).statusByte And &H4) = &H4 Then fg -= 1
        If (gs(i).statusByte And &H2) = &H2 Then fg -= 1
        If (gs(i).statusByte And &H1) = &H1 Then fg -= 1

        If mc > 0 Then
            ' rentsuika blocks the first neighbor's facing side and returns its group, opening a
            ' new row if that neighbor was lone; its liberty figure is replaced by the recount
            ' below.
            If mc = 1 Then
                '''''''''''''''''''''''''''''' 隣は 1 
                grp = rentsuika(indm(0), dirm(0), frm(0), fg)

                rengrp(grp, 1) += 1
                ' With n stones in columns 2 to n+1, the count becomes n+1 and the new stone goes
                ' to column n+2.
                rengrp(grp, (rengrp(grp, 1) + 1)) = i
                gs(i)._groupId = grp
            ElseIf mc > 1 Then
                '''''''''''''''''''''''''''''' 隣は 1 以上
                grp = rentsuika(indm(0), dirm(0), frm(0), fg)

                ' Each further same-color neighbor is folded into grp: a lone stone is appended,
                ' another group has all its stones moved and relabeled and its row emptied, and a
                ' neighbor already in grp needs nothing.
                For j = 1 To mc - 1
                    grp_backup = gs(indm(j))._groupId
                    If grp_backup = 0 Then
                        ''''''''''''''  INDMはグループに所属せず
                        gs(indm(j))._groupId = grp

                        rengrp(grp, 1) += 1

                        rengrp(grp, (rengrp(grp, 1) + 1)) = indm(j)
                    ElseIf grp_backup <> grp Then
                        ''''''''''''''  INDMはグループに所属
                        calc = rengrp(grp, 1)

                        For mh = 1 To rengrp(grp_backup, 1)
                            ' Old stone mh goes after the calc stones already in grp; with calc 3,
                            ' old stone 1 lands in column 5.
                            rengrp(grp, (calc) + mh + 1) = rengrp(grp_backup, mh + 1)
                            gs(rengrp(grp_backup, mh + 1))._groupId = grp
                        Next mh

                        rengrp(grp, 1) += rengrp(grp_backup, 1)
                        ' A zero stone count frees the row for rentsuika to reuse.
                        rengrp(grp_backup, 0) = 0
                        rengrp(grp_backup, 1) = 0
                    End If
                Next j

                '''''''''''''''''''''''''   作った連に自分を所属

                rengrp(grp, 1) += 1

                rengrp(grp, (rengrp(grp, 1) + 1)) = i
                gs(i)._groupId = grp

            End If
            ' Recounts the group's liberties from scratch: for every stone, each empty orthogonal
            ' neighbor not yet in fredeg is added and counted, so a point shared by several stones
            ' counts once.
            freng = 0
            frenCount = 1
            ' Real entries start at slot 1; frenCount is always the next free slot.
            fredeg(0) = 361
            id = 0
            For j = 1 To rengrp(grp, 1)

                grp_backup = rengrp(grp, j + 1)

                ' surround overwrites wind and kmax for each stone; OR-ing its edge bits again
                ' changes nothing already set.
                surround(grp_backup)

                For mp = 0 To kmax
                    sig = gs(wind(mp)).statusByte And &H80S

                    If sig = 0 Then
                        id = 0

                        ' Linear search that ends with id equal to frenCount when the point is
                        ' new.
                        While wind(mp) <> fredeg(id)
                            If id = frenCount Then Exit While
                            id = id + 1
                        End While

                        If id = frenCount Then
                            fredeg(id) = wind(mp)
                            frenCount = frenCount + 1
                            freng = freng + 1
                        End If
                    End If
                Next mp
            Next j

            ' Example: a group at 20 and 21 with nothing else around finds 19, 1, 39 and 2, 22,
            ' 40, six liberties.
            rengrp(grp, 0) = freng
            ''''''''''''''''''''''''''''' 追加された新しい連の呼吸点は０って言われたのか
            If rengrp(grp, 0) = 0 Then snum = True

        End If

        ' A new stone that joined no group has no liberty when it has no free side.
        If fg = 0 And gs(i)._groupId = 0 Then
            snum = True
        End If

        ' A zero-liberty result counts as a foul only when nothing was captured, since removing
        ' captured stones frees points.
        If snum = True And flag_db = False And flag = 0 Then
            RaiseEvent doHansoku(1)
        End If

        ' If exactly one lone stone was captured and it sits where the last single capture was
        ' played, the move retakes at once and doHansoku gets 2; the new point becomes kou either
        ' way.
        If kc(0) = 1 And flag = 0 Then
            If kc(1) = kou Then
                RaiseEvent doHansoku(2)
            End If
            kou = i
        Else
            kou = -1
        End If

        ' The total is the lone stones in kc plus every stone of the captured groups.
        If kc(0) + rengrp(0, 0) > 0 Then
            RaiseEvent getReady(kc(0) + rengrp(0, 0))
        End If

        mc = 0
        nc = 0
    End Sub

    ''' <summary>
    ''' Takes one stone off the board, undoes its side and liberty effects and returns its index.
    ''' With flag 0 it pops the next captured stone from the last Adds, lone stones first, then
    ''' group stones; with flag 1 it removes the stone at Index and lowers its group's stone count.
    ''' </summary>
    Public Function Gets(ByRef Index As Short, ByRef flag As Short) As Short
        Dim grp As Short
        Dim j, i, tory, kyu, toreno, pass As Short
        Dim sig_bit As Byte
        Dim flag_bit As Byte
        Dim col As Short

        If flag = 0 Then
            If kc(0) > 0 Then
                ''''''''''''''''''''''''''
                '* 直前、取りから置いた
                ''''''''''''''''''''''''''
                Gets = kc(kc(0))
                kc(0) -= 1
            ElseIf rengrp(0, 0) > 0 Then

                ''''''''''''''''''''''''''
                '* 直前、コウから置いた
                ''''''''''''''''''''''''''
                tory = rengrp(0, rengrp(0, 1) + 1)

                ' tory is the last captured group in row 0 and toreno its newest stone. With
                ' groups 5 then 7 recorded, group 7 empties first, rengrp(0, 1) drops to 1, and
                ' group 5 follows.
                toreno = rengrp(tory, rengrp(tory, 1) + 1)
                If rengrp(tory, 1) > 0 Then
                    Gets = toreno
                    rengrp(tory, 1) -= 1
                    If rengrp(tory, 1) = 0 Then
                        ' The emptied row now has zero liberties and stones, ready for reuse.
                        rengrp(tory, 0) = 0
                        rengrp(0, 1) -= 1
                    End If
                End If

                rengrp(0, 0) -= 1

            End If

        ElseIf flag = 1 Then
            Gets = Index
            ''''''''''''''''''''''''''''''''''
            '* 計算中に石を取る場合
            ''''''''''''''''''''''''''''''''''
            grp = gs(Gets)._groupId
            If grp <> 0 Then
                ' Only the stone count is lowered here; liberties are adjusted after preserch
                ' below.
                If rengrp(grp, 1) > 0 Then
                    rengrp(grp, 1) -= 1
                End If
            End If
        End If

        sig_bit = gs(Gets).statusByte
        ' The removed stone's color bit picks which neighbors preserch calls same and opposite.
        flag_bit = sig_bit And &H40S

        If flag_bit = &H40S Then
            col = 1
        End If

        ' preserch with Utsu 0 blocks no side; it only classifies the neighbors of the removed
        ' point.
        surround(Gets)
        preserch(Gets, kmax, col, 0)

        ' kyu counts the removed point's empty neighbors.
        kyu = 0
        For i = 0 To kmax
            If (gs(wind(i)).statusByte And &H80S) = 0 Then
                kyu = kyu + 1
            End If
        Next i

        ' Each opposite-color neighbor gets its facing side unblocked and, if grouped, one liberty
        ' back.
        If nc > 0 Then
            ''''''''''''''''''''
            '* 取り戻し
            ''''''''''''''''''''
            If nc > 1 Then
                For j = 0 To nc - 1

                    grp = gs(indn(j))._groupId

                    pass = 0
                    While grp <> gs(indn(pass))._groupId
                        If pass = j Then Exit While
                        pass = pass + 1
                    End While

                    ' Mirrors the correction in Adds. hazusu adds one liberty per side, so one is
                    ' taken back when an earlier entry is in the same group as entry j.
                    If pass < j And grp <> 0 Then
                        rengrp(grp, 0) -= 1
                    End If
                Next j
            End If

            For j = 0 To nc - 1
                hazusu(indn(j), dirn(j))
            Next j
        End If ' End of  "if (nc > 0) then"

        ' With flag 1 the removed stone's group loses kyu liberties; each same-color neighbor then
        ' gets its facing side freed and one liberty back, corrected so a group touching on
        ' several sides gains one.
        If mc > 0 And flag = 1 Then
            ''''''''''''''''''''''''''''''''''''
            '* 計算中に石を取る際、連に影響する修正
            ''''''''''''''''''''''''''''''''''''
            If mc > 1 Then
                For j = 0 To mc - 1
                    grp = gs(indm(j))._groupId
                    pass = 0
                    While grp <> gs(indm(pass))._groupId
                        If pass = j Then Exit While
                        pass = pass + 1
                    End While

                    If pass < j And grp <> 0 Then
                        rengrp(grp, 0) -= 1
                    End If
                Next j
            End If
            rengrp(gs(Gets)._groupId, 0) = rengrp((gs(Gets)._groupId), 0) - kyu
            For j = 0 To mc - 1
                hazusu(indm(j), dirm(j))
            Next j
        End If

        ' A group left with one stone is no group: that stone becomes a lone stone again.
        If gs(Gets)._groupId <> 0 And rengrp(gs(Gets)._groupId, 1) = 1 Then
            gs(rengrp(gs(Gets)._groupId, 2))._groupId = 0
        End If

        ' The lookups above need the removed stone's groupId, so it is cleared last. Clearing
        ' statusByte also drops the edge bits; Adds restores them through surround before counting
        ' free sides.
        gs(Gets)._groupId = 0
        gs(Gets).statusByte = 0
    End Function

    ''' <summary>
    ''' Sets the edge bits of Index and fills wind, wdir and cola with its orthogonal neighbors,
    ''' kmax being the last slot. The tests run in order, so corners 0 and 18 are caught first, and
    ''' the edge tests exclude corners 342 and 360. Example: Index 38 has 38 Mod 19 = 0 and gets
    ''' neighbors 19, 39 and 57 with kmax 2.
    ''' </summary>
    Private Sub surround(ByVal Index As Short)
        If Index = 0 Then
            '*左上隅
            gs(Index).statusByte = gs(Index).statusByte Or &HA

            cola(0) = gs(1).statusByte And &H40 '*IDX_1
            wind(0) = 1
            aind0(0) = 1
            aind1(0) = 20
            aind2(0) = 2
            wdir(0) = 2

            cola(1) = gs(19).statusByte And &H40 '*IDX_19
            wind(1) = 19
            aind0(1) = 19 : aind1(1) = 20 : aind2(1) = 38
            wdir(1) = 8
            kmax = 1
            amax1 = 1
            aind0(2) = 20 : aind1(2) = 1 : aind2(2) = 19
            amax2 = 0

        ElseIf Index > 0 And Index < 18 Then
            '*上辺
            gs(Index).statusByte = gs(Index).statusByte Or &H8

            cola(0) = gs(Index - 1).statusByte And &H40 '*Index-1
            wind(0) = Index - 1
            aind0(0) = Index - 1 : aind1(0) = Index + 18 : aind2(0) = Index - 2
            wdir(0) = 1

            cola(1) = gs(Index + 19).statusByte And &H40 '*Index+19
            wind(1) = Index + 19
            aind0(1) = Index + 19 : aind1(1) = Index + 18 : aind2(1) = Index + 38
            aind0(2) = Index + 19 : aind1(2) = Index + 20 : aind2(2) = 361
            wdir(1) = 8

            cola(2) = gs(Index + 1).statusByte And &H40 '*Index+1
            wind(2) = Index + 1
            aind0(3) = Index + 1 : aind1(3) = Index + 20 : aind2(3) = Index + 2
            wdir(2) = 2
            kmax = 2
            amax1 = 3
            aind0(4) = Index + 18 : aind1(4) = Index - 1 : aind2(4) = Index + 19
            aind0(5) = Index + 20 : aind1(5) = Index + 1 : aind2(5) = Index + 19
            amax2 = 1

        ElseIf Index = 18 Then
            '*右上隅
            gs(Index).statusByte = gs(Index).statusByte Or &H9

            cola(0) = gs(17).statusByte And &H40 '*IDX_17
            wind(0) = 17 : aind0(0) = 17 : aind1(0) = 36 : aind2(0) = 16
            wdir(0) = 1
            cola(1) = gs(37).statusByte And &H40 '*IDX_37
            wind(1) = 37
            wdir(1) = 8
            aind0(1) = 37 : aind1(1) = 36 : aind2(1) = 56
            kmax = 1
            amax1 = 1
            aind0(2) = 36 : aind1(2) = 17 : aind2(2) = 37
            amax2 = 0

        ElseIf Index Mod 19 = 0 And Index <> 342 Then
            '*左辺
            gs(Index).statusByte = gs(Index).statusByte Or &H2

            cola(0) = gs(Index - 19).statusByte And &H40 '*Index-19
            wind(0) = Index - 19
            aind0(0) = Index - 19 : aind1(0) = Index - 18 : aind2(0) = Index - 38
            wdir(0) = 4

            cola(1) = gs(Index + 1).statusByte And &H40 '*Index+1
            wind(1) = Index + 1
            aind0(1) = Index + 1 : aind1(1) = Index - 18 : aind2(1) = Index + 2
            aind0(2) = Index + 1 : aind1(2) = Index + 20 : aind2(2) = 361
            wdir(1) = 2

            cola(2) = gs(Index + 19).statusByte And &H40 '*Index+19
            wind(2) = Index + 19
            aind0(3) = Index + 19 : aind1(3) = Index + 20 : aind2(3) = Index + 38
            wdir(2) = 8
            kmax = 2
            amax1 = 3
            aind0(4) = Index - 18 : aind1(4) = Index - 19 : aind2(4) = Index + 1
            aind0(5) = Index + 20 : aind1(5) = Index + 19 : aind2(5) = Index + 1
            amax2 = 1

        ElseIf Index Mod 19 = 18 And Index <> 360 Then
            '*右辺
            gs(Index).statusByte = gs(Index).statusByte Or &H1

            cola(0) = gs(Index - 19).statusByte And &H40 '*Index-19
            wind(0) = Index - 19
            aind0(0) = Index - 19 : aind1(0) = Index - 20 : aind2(0) = Index - 38
            wdir(0) = 4

            cola(1) = gs(Index - 1).statusByte And &H40 '*Index-1
            wind(1) = Index - 1
            aind0(1) = Index - 1 : aind1(1) = Index - 20 : aind2(1) = Index - 2
            aind0(2) = Index - 1 : aind1(2) = Index + 18 : aind2(2) = 361
            wdir(1) = 1

            cola(2) = gs(Index + 19).statusByte And &H40 '*Index+19
            wind(2) = Index + 19
            aind0(3) = Index + 19 : aind1(3) = Index + 18 : aind2(3) = Index + 38
            wdir(2) = 8
            kmax = 2
            amax1 = 3
            aind0(4) = Index - 18 : aind1(4) = Index - 19 : aind2(4) = Index - 1
            aind0(5) = Index + 18 : aind1(5) = Index + 19 : aind2(5) = Index - 1
            amax2 = 1

        ElseIf Index = 342 Then
            '*左下隅
            gs(Index).statusByte = gs(Index).statusByte Or &H6

            cola(0) = gs(323).statusByte And &H40 '*IDX_323
            wind(0) = 323 : aind0(0) = 323 : aind1(0) = 324 : aind2(0) = 304
            wdir(0) = 4
            cola(1) = gs(Index + 1).statusByte And &H40 '*IDX_343
            wind(1) = Index + 1 : aind0(1) = 343 : aind1(1) = 324 : aind2(1) = 344
            wdir(1) = 2
            kmax = 1
            amax1 = 1
            aind0(2) = 324 : aind1(2) = 323 : aind2(2) = 343
            amax2 = 0

        ElseIf Index > 342 And Index < 360 Then
            '*下辺
            gs(Index).statusByte = gs(Index).statusByte Or &H4
            cola(0) = gs(Index - 1).statusByte And &H40 '*Index-1
            wind(0) = Index - 1
            aind0(0) = Index - 1 : aind1(0) = Index - 20 : aind2(0) = Index - 2
            wdir(0) = 1

            cola(1) = gs(Index - 19).statusByte And &H40 '*Index-19
            wind(1) = Index - 19
            aind0(1) = Index - 19 : aind1(1) = Index - 20 : aind2(1) = Index - 38

            aind0(2) = Index - 19 : aind1(2) = Index - 18 : aind2(2) = 361
            wdir(1) = 4

            cola(2) = gs(Index + 1).statusByte And &H40 '*Index+1
            wind(2) = Index + 1
            aind0(3) = Index + 1 : aind1(3) = Index - 18 : aind2(3) = Index + 2
            wdir(2) = 2
            kmax = 2
            amax1 = 3
            aind0(4) = Index - 18 : aind1(4) = Index - 19 : aind2(4) = Index - 1
            aind0(5) = Index - 20 : aind1(5) = Index - 19 : aind2(5) = Index + 1
            amax2 = 1

        ElseIf Index = 360 Then
            '*右下隅
            gs(Index).statusByte = gs(Index).statusByte Or &H5
            cola(0) = gs(341).statusByte And &H40 '*IDX_341
            wind(0) = 341 : aind0(0) = 341 : aind1(0) = 340 : aind2(0) = 322
            wdir(0) = 4
            cola(1) = gs(Index - 1).statusByte And &H40 '*IDX_359
            wind(1) = Index - 1 : aind0(1) = Index - 1 : aind1(1) = 340 : aind2(1) = 358
            wdir(1) = 1
            kmax = 1
            amax1 = 1
            aind0(2) = 340 : aind1(2) = 341 : aind2(2) = 359
            amax2 = 0

        Else
            ' Interior point: four neighbors in the order left, up, right, down, kmax 3.
            cola(0) = gs(Index - 1).statusByte And &H40 '*Index-1
            wind(0) = Index - 1
            aind0(0) = Index - 1 : aind1(0) = Index - 20 : aind2(0) = Index - 2
            aind0(1) = Index - 1 : aind1(1) = Index + 18 : aind2(1) = 361
            wdir(0) = 1

            cola(1) = gs(Index - 19).statusByte And &H40 '*Index-19
            wind(1) = Index - 19
            aind0(2) = Index - 19 : aind1(2) = Index - 20 : aind2(2) = Index - 38
            aind0(3) = Index - 19 : aind1(3) = Index - 18 : aind2(3) = 361
            wdir(1) = 4

            cola(2) = gs(Index + 1).statusByte And &H40 '*Index+1
            wind(2) = Index + 1
            aind0(4) = Index + 1 : aind1(4) = Index - 18 : aind2(4) = Index + 2
            aind0(5) = Index + 1 : aind1(5) = Index + 20 : aind2(5) = 361
            wdir(2) = 2
            cola(3) = gs(Index + 19).statusByte And &H40 '*Index+19
            wind(3) = Index + 19
            aind0(6) = Index + 19 : aind1(6) = Index + 18 : aind2(6) = Index + 38
            aind0(7) = Index + 19 : aind1(7) = Index + 20 : aind2(7) = 361
            wdir(3) = 8
            kmax = 3
            amax1 = 7
            aind0(8) = Index - 20 : aind1(8) = Index - 19 : aind2(8) = Index - 1
            aind0(9) = Index - 18 : aind1(9) = Index - 19 : aind2(9) = Index + 1
            aind0(10) = Index + 20 : aind1(10) = Index + 19 : aind2(10) = Index + 1
            aind0(11) = Index + 18 : aind1(11) = Index + 19 : aind2(11) = Index - 1
            amax2 = 3
        End If

    End Sub

    ''' <summary>
    ''' Sorts the stones among wind slots 0 to kmx into same color as col (indm, dirm, frm, mc) and
    ''' opposite color (indn, dirn, frn, nc), in wind order; empty points are skipped. With Utsu 1
    ''' it also blocks the facing sides on both stones; with Utsu 0 it changes nothing.
    ''' </summary>
    Private Sub preserch(ByVal Index As Short, ByVal kmx As Short, ByRef col As Short, ByRef Utsu As Short)
        Dim i, j, k As Short

        mc = 0
        nc = 0

        For k = 0 To kmx
            ' existence of the stone
            If (gs(wind(k)).statusByte And &H80S) = &H80S Then
                ' i counts this neighbor's free sides, down from 4.
                i = &H4
                ' Capture effect
                If Utsu = 1 Then
                    ' ORs in the neighbor's side that faces the new stone.
                    gs(wind(k)).statusByte = gs(wind(k)).statusByte Or wdir(k)
                    ' j is the placed stone's side toward this neighbor, the mirror of wdir: 1
                    ' gives 2, 4 gives 8, 2 gives 1, 8 gives 4.
                    If wdir(k) = 1 Then
                        j = 2
                    ElseIf wdir(k) = 4 Then
                        j = 8
                    Else
                        j = (wdir(k) / 2)
                    End If
                Else
                    j = 0
                End If

                ' search the same color
                If (cola(k) = 0 And col = 0) Or _
                        (cola(k) = &H40 And col = 1) Then

                    indm(mc) = wind(k)
                    dirm(mc) = wdir(k)
                    ' With Utsu 0, j is 0 and this Or leaves the bits unchanged.
                    gs(Index).statusByte = gs(Index).statusByte Or j

                    If (gs(wind(k)).statusByte And &H8) = &H8 Then i -= 1
                    If (gs(wind(k)).statusByte And &H4) = &H4 Then i -= 1
                    If (gs(wind(k)).statusByte And &H2) = &H2 Then i -= 1
                    If (gs(wind(k)).statusByte And &H1) = &H1 Then i -= 1
                    ' Counted after the facing side was blocked, so a neighbor otherwise open on
                    ' all sides gives 3.
                    frm(mc) = i
                    mc += 1

                ElseIf (cola(k) = 0 And col = 1) Or _
                        (cola(k) = &H40 And col = 0) Then

                    indn(nc) = wind(k)
                    dirn(nc) = wdir(k)
                    gs(Index).statusByte = gs(Index).statusByte Or j

                    If (gs(wind(k)).statusByte And &H8) = &H8 Then i -= 1
                    If (gs(wind(k)).statusByte And &H4) = &H4 Then i -= 1
                    If (gs(wind(k)).statusByte And &H2) = &H2 Then i -= 1
                    If (gs(wind(k)).statusByte And &H1) = &H1 Then i -= 1
                    frn(nc) = i
                    nc += 1
                End If
            End If
        Next k
    End Sub

    ''' <summary>
    ''' Blocks the given side of the enemy stone at Index. A grouped stone costs its group one liberty.
    ''' </summary>
    Private Function torareCheck(ByRef Index As Short, ByRef side As Short) As Short
        ' Returns Index - 500 (-500 to -140) when a lone stone is closed on all four sides, the
        ' group id when the group's liberties reach 0, -10 for a lone stone with a free side, and
        ' -5 for a group with liberties left.
        Dim grp As Short
        Dim grp_count As Short

        gs(Index).statusByte = gs(Index).statusByte Or side
        grp = gs(Index)._groupId
        If grp = 0 Then
            ' &HF covers all four side bits.
            If (gs(Index).statusByte And &HFS) = &HFS Then
                Return (Index - 500)
            Else
                Return -10
            End If
        Else
            grp_count = rengrp(grp, 0)
            grp_count = grp_count - 1
            rengrp(grp, 0) = grp_count
            If grp_count = 0 Then
                Return grp
            Else
                Return -5
            End If
        End If

    End Function

    ''' <summary>
    ''' Clears every point and the counts of rows 0 to 199, and starts group ids at 1 since row 0 is
    ''' the capture record.
    ''' </summary>
    Private Sub Class_Initialize()
        Dim point, grp As Short

        CNT = 1

        For point = 0 To 361
            gs(point)._groupId = 0
            gs(point).statusByte = 0
        Next point

        For grp = 0 To 199
            rengrp(grp, 0) = 0
            rengrp(grp, 1) = 0
            fredeg(grp) = 0
        Next grp

    End Sub

    Public Sub New()
        MyBase.New()

        Class_Initialize()
    End Sub

    ''' <summary>
    ''' Blocks side on the same-color stone at Index, marks it occupied and returns its group id. A
    ''' lone stone gets a new group with fre1 + fre2 liberties (its own free sides plus the new
    ''' stone's); a grouped one gains fre2 - 1, the new stone's free sides less the point it now
    ''' fills.
    ''' </summary>
    Private Function rentsuika(ByVal Index As Short, ByVal side As Short, ByVal fre1 As Short, ByVal fre2 As Short) As Short
        Dim grp As Short

        gs(Index).statusByte = gs(Index).statusByte Or side Or &H80S
        grp = gs(Index)._groupId

        If grp = 0 Then

            ' A row whose stone count is 0 is free again: its group was taken, removed or joined.
            Do While rengrp(CNT, 1) > 0
                ' Example: CNT 200 becomes 200 Mod 200 + 1 = 1.
                CNT = CNT Mod 200 + 1
            Loop
            gs(Index)._groupId = CNT

            rengrp(CNT, 0) = fre1 + fre2
            rengrp(CNT, 1) = 1
            rengrp(CNT, 2) = Index
            rentsuika = CNT
            ' Ids go round the rengrp rows 1 to 200.
            CNT = CNT Mod 200 + 1

        Else
            rengrp(grp, 0) = rengrp(grp, 0) + fre2 - 1
            rentsuika = grp
        End If

    End Function

    ''' <summary>
    ''' Unblocks the given side of the stone at Index and gives its group one liberty back.
    ''' </summary>
    Private Sub hazusu(ByVal Index As Short, ByVal side As Short)
        Dim grp As Short

        ' And Not clears only that bit, so edge bits and other blocked sides stay.
        gs(Index).statusByte = gs(Index).statusByte And Not side
        grp = gs(Index)._groupId

        If grp <> 0 Then
            rengrp(grp, 0) += 1
        End If
    End Sub
End Class
