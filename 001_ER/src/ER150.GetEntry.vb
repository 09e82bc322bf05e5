' Copies the current contents of the ER150 entry form into a DataRow supplied by the caller,
' addressing each column by its index rather than its name. The getEntry function fills a header
' block in columns 0 to 7, then fourteen repeated vehicle slots of seven columns each starting at
' column 8, then two trailing columns, 106 and 107. Text boxes and labels are copied as typed.
' Entries chosen in the Katashiki, ShokkenDakoku and NRUmu combo boxes are stored as codes, which
' InitPreEntryMaster.GetCdByValue1 looks up from the displayed text. The row must have at least
' 108 columns, and the same row object is filled in place and returned.
Option Strict Off
Option Explicit On

Imports InitPreEntry.Common
Imports InitPreEntry.Sec
Imports InitPreEntry.MaterData
Imports InitPreEntry.Entity

Partial Public Class ER150
    Inherits BaseForm

#Region "制御情報取得"
    ''' <summary>
    ''' 制御情報取得
    ''' </summary>
    ''' <param name="wkRow">データ行</param>
    Private Function getEntry(ByVal wkRow As DataRow) As DataRow
        ' The clock is read once and written to column 1 as text using the dateFormat pattern, so
        ' the row records when it was built rather than any date typed on the form.
        Dim SysDate As DateTime = DateTime.Now

        ' Columns 0 and 7 both receive the management number, but only when the box has text. With
        ' an empty box they keep whatever the row already held. Column 107 gets the same text at
        ' the end of the method, with its own fallback for the empty case.
        If Not String.IsNullOrEmpty(Me.txtKanriNo.Text) Then
            wkRow(0) = Me.txtKanriNo.Text
            wkRow(7) = Me.txtKanriNo.Text
        End If

        '検診受診日
        wkRow(1) = SysDate.ToString(dateFormat)

        '車台No.
        If Not String.IsNullOrEmpty(Me.txtShadaiNo.Text) Then
            ' Column 2 joins the prefix shown in cmbShadaiNoCd, the typed number and the suffix in
            ' lblShadaiNoCd with no separator; for example "AB", "1234" and "X" give "AB1234X".
            ' Column 6 keeps only the typed part. Neither column is touched when txtShadaiNo is
            ' empty, even if the combo or the label shows text.
            wkRow(2) = Me.cmbShadaiNoCd.Text + Me.txtShadaiNo.Text + Me.lblShadaiNoCd.Text
            wkRow(6) = Me.txtShadaiNo.Text
        End If

        '申送り
        If Not String.IsNullOrEmpty(Me.txtMoushiokuri.Text) Then
            wkRow(4) = Me.txtMoushiokuri.Text
        End If

        '検診種別
        If Me.rdoKeninShu1.Checked Then
            ' The first radio button stores its caption in column 3 and the number 1 in column 5,
            ' and the second stores its caption and 2. With Option Strict Off the Integer is boxed
            ' into the row without a cast.
            wkRow(3) = Me.rdoKeninShu1.Text
            wkRow(5) = 1
        ElseIf Me.rdoKeninShu2.Checked Then
            wkRow(3) = Me.rdoKeninShu2.Text
            wkRow(5) = 2
        Else
            ' When neither button is checked, both columns get an empty string. Column 5 can
            ' therefore be assigned either an Integer or an empty String, depending on the
            ' selection.
            wkRow(3) = String.Empty
            wkRow(5) = String.Empty
        End If

        '車名1
        If Not String.IsNullOrEmpty(Me.txtShameiCd1.Text) Then
            '車名コード1
            wkRow(8) = Me.txtShameiCd1.Text
        Else
            ' From this point on, every column is written in both branches, so nothing left in
            ' these columns from before survives; columns 0, 2, 6 and 7 above can keep old values.
            ' Slot 1 uses columns 8 to 14, in this order: name code, name, model code, Shokken
            ' code, serial, Shokken label text and N/R code.
            wkRow(8) = String.Empty
        End If
        If Not String.IsNullOrEmpty(Me.txtShamei1.Text) Then
            '車名1
            wkRow(9) = Me.txtShamei1.Text
        Else
            ' The name code and the name are copied independently, so a slot can end up with a
            ' code and no name, or a name and no code; nothing here ties the two together.
            wkRow(9) = String.Empty
        End If

        '型式1
        If Not String.IsNullOrEmpty(Me.cmbKatashiki1.Text) Then
            ' The selected model text is looked up in the Katashiki category of the master data,
            ' and only the resulting code is stored. The displayed text itself never reaches the
            ' row.
            Dim Katashiki1Cd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.Katashiki, Me.cmbKatashiki1.Text)
            ' String.IsNullOrEmpty treats Nothing and "" alike. A Nothing or empty result from
            ' GetCdByValue1 is therefore stored as an empty string, the same value written when
            ' the combo is blank.
            If String.IsNullOrEmpty(Katashiki1Cd) Then
                wkRow(10) = String.Empty
            Else
                wkRow(10) = Katashiki1Cd
            End If
        Else
            wkRow(10) = String.Empty
        End If

        ' Column 11 uses the ShokkenDakoku category for the same text-to-code lookup. The local
        ' ShokkenCd is declared inside each If block, so each slot can reuse that name without a
        ' clash.
        If Not String.IsNullOrEmpty(Me.cmbShokken1.Text) Then
            Dim ShokkenCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.ShokkenDakoku, Me.cmbShokken1.Text)
            If String.IsNullOrEmpty(ShokkenCd) Then
                wkRow(11) = String.Empty
            Else
                wkRow(11) = ShokkenCd
            End If
        Else
            wkRow(11) = String.Empty
        End If

        'SERIAL NO.1
        If Not String.IsNullOrEmpty(Me.txtSerial1.Text) Then
            ' The serial number is stored exactly as typed, with no trimming, lookup or format
            ' check.
            wkRow(12) = Me.txtSerial1.Text
        Else
            wkRow(12) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.lblShokken1.Text) Then
            ' Column 13 copies the label lblShokken1 as displayed. This slot therefore holds the
            ' code looked up from cmbShokken1 in column 11 and the label's own text in column 13,
            ' and the two are never compared.
            wkRow(13) = Me.lblShokken1.Text
        Else
            wkRow(13) = String.Empty
        End If

        'N/R1
        If Not String.IsNullOrEmpty(Me.cmbNR1.Text) Then
            ' Column 14, the last column of slot 1, holds the code found in the NRUmu category for
            ' the N/R combo text. An empty combo and an empty lookup result both give an empty
            ' string.
            Dim NrUmuCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.NRUmu, Me.cmbNR1.Text)
            If String.IsNullOrEmpty(NrUmuCd) Then
                wkRow(14) = String.Empty
            Else
                wkRow(14) = NrUmuCd
            End If
        Else
            wkRow(14) = String.Empty
        End If

        '車名2
        If Not String.IsNullOrEmpty(Me.txtShameiCd2.Text) Then
            '車名コード2
            wkRow(15) = Me.txtShameiCd2.Text
        Else
            ' Slot 2 repeats slot 1 seven columns later, in columns 15 to 21. In general slot n
            ' starts at column 8 + 7 × (n − 1), so slot 2 starts at 8 + 7 = 15, and offset k
            ' within the slot is column start + k.
            wkRow(15) = String.Empty
        End If
        If Not String.IsNullOrEmpty(Me.txtShamei2.Text) Then
            '車名2
            wkRow(16) = Me.txtShamei2.Text
        Else
            wkRow(16) = String.Empty
        End If

        '型式2
        If Not String.IsNullOrEmpty(Me.cmbKatashiki2.Text) Then
            ' The model code for slot 2 goes to column 17 (offset 2) and follows the same lookup
            ' and empty-string rule as column 10. Katashiki2Cd is scoped to this block, just like
            ' ShokkenCd below.
            Dim Katashiki2Cd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.Katashiki, Me.cmbKatashiki2.Text)
            If String.IsNullOrEmpty(Katashiki2Cd) Then
                wkRow(17) = String.Empty
            Else
                wkRow(17) = Katashiki2Cd
            End If
        Else
            wkRow(17) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.cmbShokken2.Text) Then
            ' The Shokken code for slot 2 lands in column 18 (15 + 3), directly before the serial
            ' in column 19 and the label text in column 20.
            Dim ShokkenCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.ShokkenDakoku, Me.cmbShokken2.Text)
            If String.IsNullOrEmpty(ShokkenCd) Then
                wkRow(18) = String.Empty
            Else
                wkRow(18) = ShokkenCd
            End If
        Else
            wkRow(18) = String.Empty
        End If

        'SERIAL NO.2
        If Not String.IsNullOrEmpty(Me.txtSerial2.Text) Then
            wkRow(19) = Me.txtSerial2.Text
        Else
            wkRow(19) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.lblShokken2.Text) Then
            wkRow(20) = Me.lblShokken2.Text
        Else
            wkRow(20) = String.Empty
        End If

        'N/R2
        If Not String.IsNullOrEmpty(Me.cmbNR2.Text) Then
            Dim NrUmuCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.NRUmu, Me.cmbNR2.Text)
            If String.IsNullOrEmpty(NrUmuCd) Then
                wkRow(21) = String.Empty
            Else
                wkRow(21) = NrUmuCd
            End If
        Else
            wkRow(21) = String.Empty
        End If

        '車名3
        If Not String.IsNullOrEmpty(Me.txtShameiCd3.Text) Then
            '車名コード3
            wkRow(22) = Me.txtShameiCd3.Text
        Else
            ' Slot 3 occupies columns 22 to 28, since 8 + 7 × 2 = 22. Its name code is at offset 0
            ' and its N/R code at offset 6, column 28.
            wkRow(22) = String.Empty
        End If
        If Not String.IsNullOrEmpty(Me.txtShamei3.Text) Then
            '車名3
            wkRow(23) = Me.txtShamei3.Text
        Else
            wkRow(23) = String.Empty
        End If

        '型式3
        If Not String.IsNullOrEmpty(Me.cmbKatashiki3.Text) Then
            Dim Katashiki3Cd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.Katashiki, Me.cmbKatashiki3.Text)
            If String.IsNullOrEmpty(Katashiki3Cd) Then
                wkRow(24) = String.Empty
            Else
                wkRow(24) = Katashiki3Cd
            End If
        Else
            wkRow(24) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.cmbShokken3.Text) Then
            ' The ShokkenDakoku lookup for slot 3 writes column 25 (22 + 3). A combo whose text
            ' has no code gives the same empty value as a blank combo.
            Dim ShokkenCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.ShokkenDakoku, Me.cmbShokken3.Text)
            If String.IsNullOrEmpty(ShokkenCd) Then
                wkRow(25) = String.Empty
            Else
                wkRow(25) = ShokkenCd
            End If
        Else
            wkRow(25) = String.Empty
        End If

        'SERIAL NO.3
        If Not String.IsNullOrEmpty(Me.txtSerial3.Text) Then
            wkRow(26) = Me.txtSerial3.Text
        Else
            wkRow(26) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.lblShokken3.Text) Then
            wkRow(27) = Me.lblShokken3.Text
        Else
            wkRow(27) = String.Empty
        End If

        'N/R3
        If Not String.IsNullOrEmpty(Me.cmbNR3.Text) Then
            Dim NrUmuCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.NRUmu, Me.cmbNR3.Text)
            If String.IsNullOrEmpty(NrUmuCd) Then
                wkRow(28) = String.Empty
            Else
                wkRow(28) = NrUmuCd
            End If
        Else
            wkRow(28) = String.Empty
        End If

        '車名4
        If Not String.IsNullOrEmpty(Me.txtShameiCd4.Text) Then
            '車名コード4
            wkRow(29) = Me.txtShameiCd4.Text
        Else
            ' Slot 4 occupies columns 29 to 35, since 8 + 7 × 3 = 29. The name code goes here and
            ' the name in column 30.
            wkRow(29) = String.Empty
        End If
        If Not String.IsNullOrEmpty(Me.txtShamei4.Text) Then
            '車名4
            wkRow(30) = Me.txtShamei4.Text
        Else
            wkRow(30) = String.Empty
        End If

        '型式4
        If Not String.IsNullOrEmpty(Me.cmbKatashiki4.Text) Then
            Dim Katashiki4Cd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.Katashiki, Me.cmbKatashiki4.Text)
            If String.IsNullOrEmpty(Katashiki4Cd) Then
                wkRow(31) = String.Empty
            Else
                wkRow(31) = Katashiki4Cd
            End If
        Else
            wkRow(31) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.cmbShokken4.Text) Then
            Dim ShokkenCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.ShokkenDakoku, Me.cmbShokken4.Text)
            If String.IsNullOrEmpty(ShokkenCd) Then
                wkRow(32) = String.Empty
            Else
                wkRow(32) = ShokkenCd
            End If
        Else
            wkRow(32) = String.Empty
        End If

        'SERIAL NO.4
        If Not String.IsNullOrEmpty(Me.txtSerial4.Text) Then
            ' The slot 4 serial is at offset 4, so it lands in column 29 + 4 = 33.
            wkRow(33) = Me.txtSerial4.Text
        Else
            wkRow(33) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.lblShokken4.Text) Then
            wkRow(34) = Me.lblShokken4.Text
        Else
            wkRow(34) = String.Empty
        End If

        'N/R4
        If Not String.IsNullOrEmpty(Me.cmbNR4.Text) Then
            Dim NrUmuCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.NRUmu, Me.cmbNR4.Text)
            If String.IsNullOrEmpty(NrUmuCd) Then
                wkRow(35) = String.Empty
            Else
                wkRow(35) = NrUmuCd
            End If
        Else
            wkRow(35) = String.Empty
        End If

        '車名5
        If Not String.IsNullOrEmpty(Me.txtShameiCd5.Text) Then
            '車名コード5
            wkRow(36) = Me.txtShameiCd5.Text
        Else
            ' Slot 5 occupies columns 36 to 42, since 8 + 7 × 4 = 36.
            wkRow(36) = String.Empty
        End If
        If Not String.IsNullOrEmpty(Me.txtShamei5.Text) Then
            '車名5
            wkRow(37) = Me.txtShamei5.Text
        Else
            wkRow(37) = String.Empty
        End If

        '型式5
        If Not String.IsNullOrEmpty(Me.cmbKatashiki5.Text) Then
            Dim Katashiki5Cd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.Katashiki, Me.cmbKatashiki5.Text)
            If String.IsNullOrEmpty(Katashiki5Cd) Then
                wkRow(38) = String.Empty
            Else
                wkRow(38) = Katashiki5Cd
            End If
        Else
            wkRow(38) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.cmbShokken5.Text) Then
            Dim ShokkenCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.ShokkenDakoku, Me.cmbShokken5.Text)
            If String.IsNullOrEmpty(ShokkenCd) Then
                wkRow(39) = String.Empty
            Else
                wkRow(39) = ShokkenCd
            End If
        Else
            wkRow(39) = String.Empty
        End If

        'SERIAL NO.5
        If Not String.IsNullOrEmpty(Me.txtSerial5.Text) Then
            wkRow(40) = Me.txtSerial5.Text
        Else
            wkRow(40) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.lblShokken5.Text) Then
            wkRow(41) = Me.lblShokken5.Text
        Else
            wkRow(41) = String.Empty
        End If

        'N/R5
        If Not String.IsNullOrEmpty(Me.cmbNR5.Text) Then
            ' The NRUmu lookup for slot 5 fills column 42, which closes the slot; the next slot
            ' begins at 43.
            Dim NrUmuCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.NRUmu, Me.cmbNR5.Text)
            If String.IsNullOrEmpty(NrUmuCd) Then
                wkRow(42) = String.Empty
            Else
                wkRow(42) = NrUmuCd
            End If
        Else
            wkRow(42) = String.Empty
        End If

        '車名6
        If Not String.IsNullOrEmpty(Me.txtShameiCd6.Text) Then
            '車名コード6
            wkRow(43) = Me.txtShameiCd6.Text
        Else
            ' Slot 6 occupies columns 43 to 49, since 8 + 7 × 5 = 43.
            wkRow(43) = String.Empty
        End If
        If Not String.IsNullOrEmpty(Me.txtShamei6.Text) Then
            '車名6
            wkRow(44) = Me.txtShamei6.Text
        Else
            wkRow(44) = String.Empty
        End If

        '型式6
        If Not String.IsNullOrEmpty(Me.cmbKatashiki6.Text) Then
            Dim Katashiki6Cd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.Katashiki, Me.cmbKatashiki6.Text)
            If String.IsNullOrEmpty(Katashiki6Cd) Then
                wkRow(45) = String.Empty
            Else
                wkRow(45) = Katashiki6Cd
            End If
        Else
            wkRow(45) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.cmbShokken6.Text) Then
            Dim ShokkenCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.ShokkenDakoku, Me.cmbShokken6.Text)
            If String.IsNullOrEmpty(ShokkenCd) Then
                wkRow(46) = String.Empty
            Else
                wkRow(46) = ShokkenCd
            End If
        Else
            wkRow(46) = String.Empty
        End If

        'SERIAL NO.6
        If Not String.IsNullOrEmpty(Me.txtSerial6.Text) Then
            wkRow(47) = Me.txtSerial6.Text
        Else
            wkRow(47) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.lblShokken6.Text) Then
            ' The label text for slot 6 is at offset 5, column 48, and is copied without any
            ' lookup.
            wkRow(48) = Me.lblShokken6.Text
        Else
            wkRow(48) = String.Empty
        End If

        'N/R6
        If Not String.IsNullOrEmpty(Me.cmbNR6.Text) Then
            Dim NrUmuCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.NRUmu, Me.cmbNR6.Text)
            If String.IsNullOrEmpty(NrUmuCd) Then
                wkRow(49) = String.Empty
            Else
                wkRow(49) = NrUmuCd
            End If
        Else
            wkRow(49) = String.Empty
        End If

        '車名7
        If Not String.IsNullOrEmpty(Me.txtShameiCd7.Text) Then
            '車名コード7
            wkRow(50) = Me.txtShameiCd7.Text
        Else
            ' Slot 7 occupies columns 50 to 56, since 8 + 7 × 6 = 50. This is the middle slot of
            ' the fourteen.
            wkRow(50) = String.Empty
        End If
        If Not String.IsNullOrEmpty(Me.txtShamei7.Text) Then
            '車名7
            wkRow(51) = Me.txtShamei7.Text
        Else
            wkRow(51) = String.Empty
        End If

        '型式7
        If Not String.IsNullOrEmpty(Me.cmbKatashiki7.Text) Then
            Dim Katashiki7Cd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.Katashiki, Me.cmbKatashiki7.Text)
            If String.IsNullOrEmpty(Katashiki7Cd) Then
                wkRow(52) = String.Empty
            Else
                wkRow(52) = Katashiki7Cd
            End If
        Else
            wkRow(52) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.cmbShokken7.Text) Then
            Dim ShokkenCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.ShokkenDakoku, Me.cmbShokken7.Text)
            If String.IsNullOrEmpty(ShokkenCd) Then
                wkRow(53) = String.Empty
            Else
                wkRow(53) = ShokkenCd
            End If
        Else
            wkRow(53) = String.Empty
        End If

        'SERIAL NO.7
        If Not String.IsNullOrEmpty(Me.txtSerial7.Text) Then
            ' The slot 7 serial goes to column 54 (50 + 4).
            wkRow(54) = Me.txtSerial7.Text
        Else
            wkRow(54) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.lblShokken7.Text) Then
            wkRow(55) = Me.lblShokken7.Text
        Else
            wkRow(55) = String.Empty
        End If

        'N/R7
        If Not String.IsNullOrEmpty(Me.cmbNR7.Text) Then
            Dim NrUmuCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.NRUmu, Me.cmbNR7.Text)
            If String.IsNullOrEmpty(NrUmuCd) Then
                wkRow(56) = String.Empty
            Else
                wkRow(56) = NrUmuCd
            End If
        Else
            wkRow(56) = String.Empty
        End If

        '車名8
        If Not String.IsNullOrEmpty(Me.txtShameiCd8.Text) Then
            '車名コード8
            wkRow(57) = Me.txtShameiCd8.Text
        Else
            ' Slot 8 occupies columns 57 to 63, since 8 + 7 × 7 = 57.
            wkRow(57) = String.Empty
        End If
        If Not String.IsNullOrEmpty(Me.txtShamei8.Text) Then
            '車名8
            wkRow(58) = Me.txtShamei8.Text
        Else
            wkRow(58) = String.Empty
        End If

        '型式8
        If Not String.IsNullOrEmpty(Me.cmbKatashiki8.Text) Then
            ' The model code for slot 8 goes to column 59 (57 + 2), through the same Katashiki
            ' lookup used by every slot.
            Dim Katashiki8Cd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.Katashiki, Me.cmbKatashiki8.Text)
            If String.IsNullOrEmpty(Katashiki8Cd) Then
                wkRow(59) = String.Empty
            Else
                wkRow(59) = Katashiki8Cd
            End If
        Else
            wkRow(59) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.cmbShokken8.Text) Then
            Dim ShokkenCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.ShokkenDakoku, Me.cmbShokken8.Text)
            If String.IsNullOrEmpty(ShokkenCd) Then
                wkRow(60) = String.Empty
            Else
                wkRow(60) = ShokkenCd
            End If
        Else
            wkRow(60) = String.Empty
        End If

        'SERIAL NO.8
        If Not String.IsNullOrEmpty(Me.txtSerial8.Text) Then
            wkRow(61) = Me.txtSerial8.Text
        Else
            wkRow(61) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.lblShokken8.Text) Then
            wkRow(62) = Me.lblShokken8.Text
        Else
            wkRow(62) = String.Empty
        End If

        'N/R8
        If Not String.IsNullOrEmpty(Me.cmbNR8.Text) Then
            Dim NrUmuCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.NRUmu, Me.cmbNR8.Text)
            If String.IsNullOrEmpty(NrUmuCd) Then
                wkRow(63) = String.Empty
            Else
                wkRow(63) = NrUmuCd
            End If
        Else
            wkRow(63) = String.Empty
        End If

        '車名9
        If Not String.IsNullOrEmpty(Me.txtShameiCd9.Text) Then
            '車名コード9
            wkRow(64) = Me.txtShameiCd9.Text
        Else
            ' Slot 9 occupies columns 64 to 70, since 8 + 7 × 8 = 64.
            wkRow(64) = String.Empty
        End If
        If Not String.IsNullOrEmpty(Me.txtShamei9.Text) Then
            '車名9
            wkRow(65) = Me.txtShamei9.Text
        Else
            wkRow(65) = String.Empty
        End If

        '型式9
        If Not String.IsNullOrEmpty(Me.cmbKatashiki9.Text) Then
            Dim Katashiki9Cd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.Katashiki, Me.cmbKatashiki9.Text)
            If String.IsNullOrEmpty(Katashiki9Cd) Then
                wkRow(66) = String.Empty
            Else
                wkRow(66) = Katashiki9Cd
            End If
        Else
            wkRow(66) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.cmbShokken9.Text) Then
            Dim ShokkenCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.ShokkenDakoku, Me.cmbShokken9.Text)
            If String.IsNullOrEmpty(ShokkenCd) Then
                wkRow(67) = String.Empty
            Else
                wkRow(67) = ShokkenCd
            End If
        Else
            wkRow(67) = String.Empty
        End If

        'SERIAL NO.9
        If Not String.IsNullOrEmpty(Me.txtSerial9.Text) Then
            wkRow(68) = Me.txtSerial9.Text
        Else
            wkRow(68) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.lblShokken9.Text) Then
            wkRow(69) = Me.lblShokken9.Text
        Else
            wkRow(69) = String.Empty
        End If

        'N/R9
        If Not String.IsNullOrEmpty(Me.cmbNR9.Text) Then
            Dim NrUmuCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.NRUmu, Me.cmbNR9.Text)
            If String.IsNullOrEmpty(NrUmuCd) Then
                wkRow(70) = String.Empty
            Else
                wkRow(70) = NrUmuCd
            End If
        Else
            wkRow(70) = String.Empty
        End If

        '車名10
        If Not String.IsNullOrEmpty(Me.txtShameiCd10.Text) Then
            '車名コード10
            wkRow(71) = Me.txtShameiCd10.Text
        Else
            ' Slot 10 occupies columns 71 to 77, since 8 + 7 × 9 = 71.
            wkRow(71) = String.Empty
        End If
        If Not String.IsNullOrEmpty(Me.txtShamei10.Text) Then
            '車名10
            wkRow(72) = Me.txtShamei10.Text
        Else
            wkRow(72) = String.Empty
        End If

        '型式10
        If Not String.IsNullOrEmpty(Me.cmbKatashiki10.Text) Then
            Dim Katashiki10Cd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.Katashiki, Me.cmbKatashiki10.Text)
            If String.IsNullOrEmpty(Katashiki10Cd) Then
                wkRow(73) = String.Empty
            Else
                wkRow(73) = Katashiki10Cd
            End If
        Else
            wkRow(73) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.cmbShokken10.Text) Then
            Dim ShokkenCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.ShokkenDakoku, Me.cmbShokken10.Text)
            If String.IsNullOrEmpty(ShokkenCd) Then
                wkRow(74) = String.Empty
            Else
                wkRow(74) = ShokkenCd
            End If
        Else
            wkRow(74) = String.Empty
        End If

        'SERIAL NO.10
        If Not String.IsNullOrEmpty(Me.txtSerial10.Text) Then
            wkRow(75) = Me.txtSerial10.Text
        Else
            wkRow(75) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.lblShokken10.Text) Then
            wkRow(76) = Me.lblShokken10.Text
        Else
            wkRow(76) = String.Empty
        End If

        'N/R10
        If Not String.IsNullOrEmpty(Me.cmbNR10.Text) Then
            ' The N/R code for slot 10 fills column 77, the slot's offset 6.
            Dim NrUmuCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.NRUmu, Me.cmbNR10.Text)
            If String.IsNullOrEmpty(NrUmuCd) Then
                wkRow(77) = String.Empty
            Else
                wkRow(77) = NrUmuCd
            End If
        Else
            wkRow(77) = String.Empty
        End If

        '車名11
        If Not String.IsNullOrEmpty(Me.txtShameiCd11.Text) Then
            '車名コード11
            wkRow(78) = Me.txtShameiCd11.Text
        Else
            ' Slot 11 occupies columns 78 to 84, since 8 + 7 × 10 = 78.
            wkRow(78) = String.Empty
        End If
        If Not String.IsNullOrEmpty(Me.txtShamei11.Text) Then
            '車名11
            wkRow(79) = Me.txtShamei11.Text
        Else
            wkRow(79) = String.Empty
        End If

        '型式11
        If Not String.IsNullOrEmpty(Me.cmbKatashiki11.Text) Then
            Dim Katashiki11Cd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.Katashiki, Me.cmbKatashiki11.Text)
            If String.IsNullOrEmpty(Katashiki11Cd) Then
                wkRow(80) = String.Empty
            Else
                wkRow(80) = Katashiki11Cd
            End If
        Else
            wkRow(80) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.cmbShokken11.Text) Then
            Dim ShokkenCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.ShokkenDakoku, Me.cmbShokken11.Text)
            If String.IsNullOrEmpty(ShokkenCd) Then
                wkRow(81) = String.Empty
            Else
                wkRow(81) = ShokkenCd
            End If
        Else
            wkRow(81) = String.Empty
        End If

        'SERIAL NO.11
        If Not String.IsNullOrEmpty(Me.txtSerial11.Text) Then
            wkRow(82) = Me.txtSerial11.Text
        Else
            wkRow(82) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.lblShokken11.Text) Then
            wkRow(83) = Me.lblShokken11.Text
        Else
            wkRow(83) = String.Empty
        End If

        'N/R11
        If Not String.IsNullOrEmpty(Me.cmbNR11.Text) Then
            Dim NrUmuCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.NRUmu, Me.cmbNR11.Text)
            If String.IsNullOrEmpty(NrUmuCd) Then
                wkRow(84) = String.Empty
            Else
                wkRow(84) = NrUmuCd
            End If
        Else
            wkRow(84) = String.Empty
        End If

        '車名12
        If Not String.IsNullOrEmpty(Me.txtShameiCd12.Text) Then
            '車名コード12
            wkRow(85) = Me.txtShameiCd12.Text
        Else
            ' Slot 12 occupies columns 85 to 91, since 8 + 7 × 11 = 85.
            wkRow(85) = String.Empty
        End If
        If Not String.IsNullOrEmpty(Me.txtShamei12.Text) Then
            '車名12
            wkRow(86) = Me.txtShamei12.Text
        Else
            wkRow(86) = String.Empty
        End If

        '型式12
        If Not String.IsNullOrEmpty(Me.cmbKatashiki12.Text) Then
            Dim Katashiki12Cd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.Katashiki, Me.cmbKatashiki12.Text)
            If String.IsNullOrEmpty(Katashiki12Cd) Then
                wkRow(87) = String.Empty
            Else
                wkRow(87) = Katashiki12Cd
            End If
        Else
            wkRow(87) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.cmbShokken12.Text) Then
            ' The Shokken code for slot 12 goes to column 88 (85 + 3).
            Dim ShokkenCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.ShokkenDakoku, Me.cmbShokken12.Text)
            If String.IsNullOrEmpty(ShokkenCd) Then
                wkRow(88) = String.Empty
            Else
                wkRow(88) = ShokkenCd
            End If
        Else
            wkRow(88) = String.Empty
        End If

        'SERIAL NO.12
        If Not String.IsNullOrEmpty(Me.txtSerial12.Text) Then
            wkRow(89) = Me.txtSerial12.Text
        Else
            wkRow(89) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.lblShokken12.Text) Then
            wkRow(90) = Me.lblShokken12.Text
        Else
            wkRow(90) = String.Empty
        End If

        'N/R12
        If Not String.IsNullOrEmpty(Me.cmbNR12.Text) Then
            Dim NrUmuCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.NRUmu, Me.cmbNR12.Text)
            If String.IsNullOrEmpty(NrUmuCd) Then
                wkRow(91) = String.Empty
            Else
                wkRow(91) = NrUmuCd
            End If
        Else
            wkRow(91) = String.Empty
        End If

        '車名13
        If Not String.IsNullOrEmpty(Me.txtShameiCd13.Text) Then
            '車名コード13
            wkRow(92) = Me.txtShameiCd13.Text
        Else
            ' Slot 13 occupies columns 92 to 98, since 8 + 7 × 12 = 92.
            wkRow(92) = String.Empty
        End If
        If Not String.IsNullOrEmpty(Me.txtShamei13.Text) Then
            '車名13
            wkRow(93) = Me.txtShamei13.Text
        Else
            wkRow(93) = String.Empty
        End If

        '型式13
        If Not String.IsNullOrEmpty(Me.cmbKatashiki13.Text) Then
            Dim Katashiki13Cd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.Katashiki, Me.cmbKatashiki13.Text)
            If String.IsNullOrEmpty(Katashiki13Cd) Then
                wkRow(94) = String.Empty
            Else
                wkRow(94) = Katashiki13Cd
            End If
        Else
            wkRow(94) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.cmbShokken13.Text) Then
            Dim ShokkenCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.ShokkenDakoku, Me.cmbShokken13.Text)
            If String.IsNullOrEmpty(ShokkenCd) Then
                wkRow(95) = String.Empty
            Else
                wkRow(95) = ShokkenCd
            End If
        Else
            wkRow(95) = String.Empty
        End If

        'SERIAL NO.13
        If Not String.IsNullOrEmpty(Me.txtSerial13.Text) Then
            wkRow(96) = Me.txtSerial13.Text
        Else
            wkRow(96) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.lblShokken13.Text) Then
            wkRow(97) = Me.lblShokken13.Text
        Else
            wkRow(97) = String.Empty
        End If

        'N/R13
        If Not String.IsNullOrEmpty(Me.cmbNR13.Text) Then
            Dim NrUmuCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.NRUmu, Me.cmbNR13.Text)
            If String.IsNullOrEmpty(NrUmuCd) Then
                wkRow(98) = String.Empty
            Else
                wkRow(98) = NrUmuCd
            End If
        Else
            wkRow(98) = String.Empty
        End If

        '車名14
        If Not String.IsNullOrEmpty(Me.txtShameiCd14.Text) Then
            '車名コード14
            wkRow(99) = Me.txtShameiCd14.Text
        Else
            ' Slot 14 is the last one and occupies columns 99 to 105, since 8 + 7 × 13 = 99. It
            ' ends one column before 106, so adding a slot would shift columns 106 and 107 and
            ' every position read after them.
            wkRow(99) = String.Empty
        End If
        If Not String.IsNullOrEmpty(Me.txtShamei14.Text) Then
            '車名14
            wkRow(100) = Me.txtShamei14.Text
        Else
            wkRow(100) = String.Empty
        End If

        '型式14
        If Not String.IsNullOrEmpty(Me.cmbKatashiki14.Text) Then
            Dim Katashiki14Cd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.Katashiki, Me.cmbKatashiki14.Text)
            If String.IsNullOrEmpty(Katashiki14Cd) Then
                wkRow(101) = String.Empty
            Else
                wkRow(101) = Katashiki14Cd
            End If
        Else
            wkRow(101) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.cmbShokken14.Text) Then
            Dim ShokkenCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.ShokkenDakoku, Me.cmbShokken14.Text)
            If String.IsNullOrEmpty(ShokkenCd) Then
                wkRow(102) = String.Empty
            Else
                wkRow(102) = ShokkenCd
            End If
        Else
            wkRow(102) = String.Empty
        End If

        'SERIAL NO.14
        If Not String.IsNullOrEmpty(Me.txtSerial14.Text) Then
            wkRow(103) = Me.txtSerial14.Text
        Else
            wkRow(103) = String.Empty
        End If

        If Not String.IsNullOrEmpty(Me.lblShokken14.Text) Then
            wkRow(104) = Me.lblShokken14.Text
        Else
            wkRow(104) = String.Empty
        End If

        'N/R14
        If Not String.IsNullOrEmpty(Me.cmbNR14.Text) Then
            ' Column 105 is the final slot column. The next two columns come from the header
            ' fields rather than from any slot.
            Dim NrUmuCd As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.NRUmu, Me.cmbNR14.Text)
            If String.IsNullOrEmpty(NrUmuCd) Then
                wkRow(105) = String.Empty
            Else
                wkRow(105) = NrUmuCd
            End If
        Else
            wkRow(105) = String.Empty
        End If

        '中古車番号
        If Not String.IsNullOrEmpty(Me.txtMoushiokuri.Text) Then
            ' Column 106 receives the txtMoushiokuri text. Column 4 is then set to the fixed "有"
            ' when that text is present, or "無" when it is empty, so after this step column 4
            ' holds only one of those two markers.
            wkRow(106) = Me.txtMoushiokuri.Text
            wkRow(4) = "有"
        Else
            wkRow(106) = String.Empty
            wkRow(4) = "無"
        End If

        '管理No
        If String.IsNullOrEmpty(Me.txtKanriNo.Text) Then
            ' Column 107 is the highest index written, so the row needs at least 108 columns. An
            ' empty management number stores the fixed one-character literal "熙" instead of an
            ' empty string, unlike columns 0 and 7, which are left as they were in that case.
            wkRow(107) = "熙"
        Else
            wkRow(107) = Me.txtKanriNo.Text
        End If

        ' The row passed in is filled in place and the same reference is returned, so the caller
        ' can use either the argument or the result.
        Return wkRow

    End Function
#End Region

End Class
