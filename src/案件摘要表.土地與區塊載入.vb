' Loads the land and block data of a case summary form from the database into two grids, date
' pickers, numeric boxes and a combo box. The two list loaders bind a query result to a grid, hide
' the leading key columns and the trailing columns, and then call a recalculation routine. The
' land list loader also replaces blank numeric cells with zero and then selects the first row. The
' two detail loaders read one record through the shared reader dr. They split each stored period
' string into a start picker and an end picker, where a custom format of a single space shows no
' date. Each method reads the result that the SQL_案件管理系統 call just before it leaves in da or dr,
' and the list loaders close conn once they have read it.
Partial Class 案件摘要表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the land grid from scratch: it unbinds the grid, fills a new DataSet, rebinds it,
    ''' hides and locks columns, normalises blank cells, runs 土地計算 and then selects the first row.
    ''' </summary>
    Private Sub Set_土地清單()
        Dim ds As New DataSet

        土地_dgv.DataSource = Nothing
        ds.Clear()

        土地_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        土地_dgv.ColumnHeadersHeight = 25
        土地_dgv.AllowUserToAddRows = False
        土地_dgv.RowTemplate.Height = 25
        ' da.Fill reads whatever adapter this call leaves in da. conn is closed right after the
        ' table is bound, so the connection is not held while the grid is styled and walked.
        SQL_案件管理系統.SQL_案件土地清單()
        da.Fill(ds)
        土地_dgv.DataSource = ds.Tables(0)
        conn.Close()

        土地_dgv.Columns(0).Visible = False
        土地_dgv.Columns(1).Visible = False
        土地_dgv.Columns(5).ReadOnly = True '函號需要在資料庫匯入相對應值後才可更動
        土地_dgv.EditMode = DataGridViewEditMode.EditOnEnter
        土地_dgv.Columns("土地面積(平米)").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        土地_dgv.Columns("坪數").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Together with columns 0 and 1 hidden above, only indices 2 to 5 stay visible. The loop
        ' below still reads and writes cells in hidden columns by name.
        For i = 6 To 土地_dgv.Columns.Count - 1
            土地_dgv.Columns(i).Visible = False
        Next

        ' Normalises each row before 土地計算 runs, so the calculation sees 0 instead of blank cells.
        ' DBNull.ToString returns "", so both a null cell and an empty-text cell in these columns
        ' become 0. 免稅 is tested with IsDBNull instead and becomes False.
        For i = 0 To 土地_dgv.Rows.Count - 1
            If IsDBNull(土地_dgv.Rows(i).Cells("免稅").Value) Then
                土地_dgv.Rows(i).Cells("免稅").Value = False
            End If

            ' A cell whose Value is Nothing, rather than DBNull, would throw at ToString here, so
            ' the query is expected to return every one of these columns.
            If 土地_dgv.Rows(i).Cells("土地租期").Value.ToString = "" Then
                土地_dgv.Rows(i).Cells("土地租期").Value = 0
            End If


            If 土地_dgv.Rows(i).Cells("土地月租").Value.ToString = "" Then
                土地_dgv.Rows(i).Cells("土地月租").Value = 0
            End If

            If 土地_dgv.Rows(i).Cells("每坪月租").Value.ToString = "" Then
                土地_dgv.Rows(i).Cells("每坪月租").Value = 0
            End If

            If 土地_dgv.Rows(i).Cells("保證月").Value.ToString = "" Then
                土地_dgv.Rows(i).Cells("保證月").Value = 0
            End If

            If 土地_dgv.Rows(i).Cells("押金/保證金").Value.ToString = "" Then
                土地_dgv.Rows(i).Cells("押金/保證金").Value = 0
            End If

            If 土地_dgv.Rows(i).Cells("免租興建期").Value.ToString = "" Then
                土地_dgv.Rows(i).Cells("免租興建期").Value = 0
            End If

        Next

        土地計算()
        ' The land fields show the first row again, so they and 土地編號_tb name the same row.
        If 土地_dgv.Rows.Count > 0 Then 土地_dgv點擊(0) Else 土地編號_tb.Text = ""


    End Sub

    ''' <summary>
    ''' Shows up to seven lease-condition periods and amounts for the selected land. It uses the
    ''' case key in 流水號_tb and the land key in 土地編號_tb, which Set_土地清單 keeps on the first row
    ''' through 土地_dgv點擊.
    ''' </summary>
    Private Sub Set_土地_租賃條件()
        ' Both keys must be non-empty to query at all. Otherwise every picker is blanked and every
        ' amount is set to 0, which is the same reset used when the query finds no record.
        If 土地編號_tb.Text <> "" And 流水號_tb.Text <> "" Then

            SQL_案件管理系統.SQL_案件土地_租賃條件清單(流水號_tb.Text, 土地編號_tb.Text)
            ' Only the first returned row is used. If there is none, the inner Else switches all
            ' fourteen pickers to Custom format with a blank pattern and zeroes all seven amounts.
            If dr.Read Then
                ' Each 時間 value holds a start and an end date: the start is cut from the first 10
                ' characters and the end from the last 10. For a 23-character value shaped like
                ' "yyyy/MM/dd - yyyy/MM/dd", the start is Substring(0, 10) and the end is
                ' Substring(13).
                Dim str1 As String = dr("租賃條件1時間").ToString
                ' An empty value blanks the picker with a single-space pattern. That pattern only
                ' takes effect while Format is Custom, and this branch sets only CustomFormat, so
                ' it relies on the pickers already being in Custom format.
                If String.IsNullOrEmpty(str1) Then
                    租賃條件1開始_dtp.CustomFormat = " "
                Else
                    ' "  -  " in the first five characters marks an unset start, so only that side
                    ' is blanked and the end can still parse. A non-empty value needs at least 5
                    ' characters to be tested, and at least 10 if it is not the marker, or
                    ' Substring throws. ParseExact with a Nothing provider uses the current
                    ' culture, where "/" stands for that culture's date separator.
                    If str1.Substring(0, 5) = "  -  " Then
                        租賃條件1開始_dtp.CustomFormat = " "
                    Else
                        租賃條件1開始_dtp.CustomFormat = "yyyy/MM/dd"
                        租賃條件1開始_dtp.Value = Date.ParseExact(str1.Substring(0, 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                ' The end side mirrors the start side, but looks for the "  -  " marker in the
                ' last five characters and parses the last ten.
                If String.IsNullOrEmpty(str1) Then
                    租賃條件1結束_dtp.CustomFormat = " "
                Else
                    If str1.Substring(str1.Length - 5) = "  -  " Then
                        租賃條件1結束_dtp.CustomFormat = " "
                    Else
                        租賃條件1結束_dtp.CustomFormat = "yyyy/MM/dd"
                        租賃條件1結束_dtp.Value = Date.ParseExact(str1.Substring(str1.Length - 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                ' Slot 2 repeats the slot 1 split, both halves, on its own 時間 column and pickers,
                ' and so do slots 3 to 7 below.
                Dim str2 As String = dr("租賃條件2時間").ToString
                If String.IsNullOrEmpty(str2) Then
                    租賃條件2開始_dtp.CustomFormat = " "
                Else
                    If str2.Substring(0, 5) = "  -  " Then
                        租賃條件2開始_dtp.CustomFormat = " "
                    Else
                        租賃條件2開始_dtp.CustomFormat = "yyyy/MM/dd"
                        租賃條件2開始_dtp.Value = Date.ParseExact(str2.Substring(0, 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                If String.IsNullOrEmpty(str2) Then
                    租賃條件2結束_dtp.CustomFormat = " "
                Else
                    If str2.Substring(str2.Length - 5) = "  -  " Then
                        租賃條件2結束_dtp.CustomFormat = " "
                    Else
                        租賃條件2結束_dtp.CustomFormat = "yyyy/MM/dd"
                        租賃條件2結束_dtp.Value = Date.ParseExact(str2.Substring(str2.Length - 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                Dim str3 As String = dr("租賃條件3時間").ToString
                If String.IsNullOrEmpty(str3) Then
                    租賃條件3開始_dtp.CustomFormat = " "
                Else
                    If str3.Substring(0, 5) = "  -  " Then
                        租賃條件3開始_dtp.CustomFormat = " "
                    Else
                        租賃條件3開始_dtp.CustomFormat = "yyyy/MM/dd"
                        租賃條件3開始_dtp.Value = Date.ParseExact(str3.Substring(0, 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                If String.IsNullOrEmpty(str3) Then
                    租賃條件3結束_dtp.CustomFormat = " "
                Else
                    If str3.Substring(str3.Length - 5) = "  -  " Then
                        租賃條件3結束_dtp.CustomFormat = " "
                    Else
                        租賃條件3結束_dtp.CustomFormat = "yyyy/MM/dd"
                        租賃條件3結束_dtp.Value = Date.ParseExact(str3.Substring(str3.Length - 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                Dim str4 As String = dr("租賃條件4時間").ToString
                If String.IsNullOrEmpty(str4) Then
                    租賃條件4開始_dtp.CustomFormat = " "
                Else
                    If str4.Substring(0, 5) = "  -  " Then
                        租賃條件4開始_dtp.CustomFormat = " "
                    Else
                        租賃條件4開始_dtp.CustomFormat = "yyyy/MM/dd"
                        租賃條件4開始_dtp.Value = Date.ParseExact(str4.Substring(0, 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                If String.IsNullOrEmpty(str4) Then
                    租賃條件4結束_dtp.CustomFormat = " "
                Else
                    If str4.Substring(str4.Length - 5) = "  -  " Then
                        租賃條件4結束_dtp.CustomFormat = " "
                    Else
                        租賃條件4結束_dtp.CustomFormat = "yyyy/MM/dd"
                        租賃條件4結束_dtp.Value = Date.ParseExact(str4.Substring(str4.Length - 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                Dim str5 As String = dr("租賃條件5時間").ToString
                If String.IsNullOrEmpty(str5) Then
                    租賃條件5開始_dtp.CustomFormat = " "
                Else
                    If str5.Substring(0, 5) = "  -  " Then
                        租賃條件5開始_dtp.CustomFormat = " "
                    Else
                        租賃條件5開始_dtp.CustomFormat = "yyyy/MM/dd"
                        租賃條件5開始_dtp.Value = Date.ParseExact(str5.Substring(0, 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                If String.IsNullOrEmpty(str5) Then
                    租賃條件5結束_dtp.CustomFormat = " "
                Else
                    If str5.Substring(str5.Length - 5) = "  -  " Then
                        租賃條件5結束_dtp.CustomFormat = " "
                    Else
                        租賃條件5結束_dtp.CustomFormat = "yyyy/MM/dd"
                        租賃條件5結束_dtp.Value = Date.ParseExact(str5.Substring(str5.Length - 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                Dim str6 As String = dr("租賃條件6時間").ToString
                If String.IsNullOrEmpty(str6) Then
                    租賃條件6開始_dtp.CustomFormat = " "
                Else
                    If str6.Substring(0, 5) = "  -  " Then
                        租賃條件6開始_dtp.CustomFormat = " "
                    Else
                        租賃條件6開始_dtp.CustomFormat = "yyyy/MM/dd"
                        租賃條件6開始_dtp.Value = Date.ParseExact(str6.Substring(0, 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                If String.IsNullOrEmpty(str6) Then
                    租賃條件6結束_dtp.CustomFormat = " "
                Else
                    If str6.Substring(str6.Length - 5) = "  -  " Then
                        租賃條件6結束_dtp.CustomFormat = " "
                    Else
                        租賃條件6結束_dtp.CustomFormat = "yyyy/MM/dd"
                        租賃條件6結束_dtp.Value = Date.ParseExact(str6.Substring(str6.Length - 10), "yyyy/MM/dd", Nothing)
                    End If
                End If


                ' After slot 7, the seven 金額 columns are loaded with CDec. A DBNull amount makes
                ' CDec throw, and a value outside a NumericUpDown's Minimum to Maximum range is
                ' rejected with an exception.
                Dim str7 As String = dr("租賃條件7時間").ToString
                If String.IsNullOrEmpty(str7) Then
                    租賃條件7開始_dtp.CustomFormat = " "
                Else
                    If str7.Substring(0, 5) = "  -  " Then
                        租賃條件7開始_dtp.CustomFormat = " "
                    Else
                        租賃條件7開始_dtp.CustomFormat = "yyyy/MM/dd"
                        租賃條件7開始_dtp.Value = Date.ParseExact(str7.Substring(0, 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                If String.IsNullOrEmpty(str7) Then
                    租賃條件7結束_dtp.CustomFormat = " "
                Else
                    If str7.Substring(str7.Length - 5) = "  -  " Then
                        租賃條件7結束_dtp.CustomFormat = " "
                    Else
                        租賃條件7結束_dtp.CustomFormat = "yyyy/MM/dd"
                        租賃條件7結束_dtp.Value = Date.ParseExact(str7.Substring(str7.Length - 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                土地租金1_nud.Value = CDec(dr("租賃條件1金額"))
                土地租金2_nud.Value = CDec(dr("租賃條件2金額"))
                土地租金3_nud.Value = CDec(dr("租賃條件3金額"))
                土地租金4_nud.Value = CDec(dr("租賃條件4金額"))
                土地租金5_nud.Value = CDec(dr("租賃條件5金額"))
                土地租金6_nud.Value = CDec(dr("租賃條件6金額"))
                土地租金7_nud.Value = CDec(dr("租賃條件7金額"))
            Else
                租賃條件1開始_dtp.Format = DateTimePickerFormat.Custom
                租賃條件1開始_dtp.CustomFormat = " "
                租賃條件1結束_dtp.Format = DateTimePickerFormat.Custom
                租賃條件1結束_dtp.CustomFormat = " "

                租賃條件2開始_dtp.Format = DateTimePickerFormat.Custom
                租賃條件2開始_dtp.CustomFormat = " "
                租賃條件2結束_dtp.Format = DateTimePickerFormat.Custom
                租賃條件2結束_dtp.CustomFormat = " "

                租賃條件3開始_dtp.Format = DateTimePickerFormat.Custom
                租賃條件3開始_dtp.CustomFormat = " "
                租賃條件3結束_dtp.Format = DateTimePickerFormat.Custom
                租賃條件3結束_dtp.CustomFormat = " "

                租賃條件4開始_dtp.Format = DateTimePickerFormat.Custom
                租賃條件4開始_dtp.CustomFormat = " "
                租賃條件4結束_dtp.Format = DateTimePickerFormat.Custom
                租賃條件4結束_dtp.CustomFormat = " "

                租賃條件5開始_dtp.Format = DateTimePickerFormat.Custom
                租賃條件5開始_dtp.CustomFormat = " "
                租賃條件5結束_dtp.Format = DateTimePickerFormat.Custom
                租賃條件5結束_dtp.CustomFormat = " "

                租賃條件6開始_dtp.Format = DateTimePickerFormat.Custom
                租賃條件6開始_dtp.CustomFormat = " "
                租賃條件6結束_dtp.Format = DateTimePickerFormat.Custom
                租賃條件6結束_dtp.CustomFormat = " "

                租賃條件7開始_dtp.Format = DateTimePickerFormat.Custom
                租賃條件7開始_dtp.CustomFormat = " "
                租賃條件7結束_dtp.Format = DateTimePickerFormat.Custom
                租賃條件7結束_dtp.CustomFormat = " "

                土地租金1_nud.Value = 0
                土地租金2_nud.Value = 0
                土地租金3_nud.Value = 0
                土地租金4_nud.Value = 0
                土地租金5_nud.Value = 0
                土地租金6_nud.Value = 0
                土地租金7_nud.Value = 0
            End If
        Else
            租賃條件1開始_dtp.Format = DateTimePickerFormat.Custom
            租賃條件1開始_dtp.CustomFormat = " "
            租賃條件1結束_dtp.Format = DateTimePickerFormat.Custom
            租賃條件1結束_dtp.CustomFormat = " "

            租賃條件2開始_dtp.Format = DateTimePickerFormat.Custom
            租賃條件2開始_dtp.CustomFormat = " "
            租賃條件2結束_dtp.Format = DateTimePickerFormat.Custom
            租賃條件2結束_dtp.CustomFormat = " "

            租賃條件3開始_dtp.Format = DateTimePickerFormat.Custom
            租賃條件3開始_dtp.CustomFormat = " "
            租賃條件3結束_dtp.Format = DateTimePickerFormat.Custom
            租賃條件3結束_dtp.CustomFormat = " "

            租賃條件4開始_dtp.Format = DateTimePickerFormat.Custom
            租賃條件4開始_dtp.CustomFormat = " "
            租賃條件4結束_dtp.Format = DateTimePickerFormat.Custom
            租賃條件4結束_dtp.CustomFormat = " "

            租賃條件5開始_dtp.Format = DateTimePickerFormat.Custom
            租賃條件5開始_dtp.CustomFormat = " "
            租賃條件5結束_dtp.Format = DateTimePickerFormat.Custom
            租賃條件5結束_dtp.CustomFormat = " "

            租賃條件6開始_dtp.Format = DateTimePickerFormat.Custom
            租賃條件6開始_dtp.CustomFormat = " "
            租賃條件6結束_dtp.Format = DateTimePickerFormat.Custom
            租賃條件6結束_dtp.CustomFormat = " "

            租賃條件7開始_dtp.Format = DateTimePickerFormat.Custom
            租賃條件7開始_dtp.CustomFormat = " "
            租賃條件7結束_dtp.Format = DateTimePickerFormat.Custom
            租賃條件7結束_dtp.CustomFormat = " "

            土地租金1_nud.Value = 0
            土地租金2_nud.Value = 0
            土地租金3_nud.Value = 0
            土地租金4_nud.Value = 0
            土地租金5_nud.Value = 0
            土地租金6_nud.Value = 0
            土地租金7_nud.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Shows up to five rent-detail periods and amounts, with the same start/end split and blank
    ''' conventions as the lease-condition loader, keyed by 流水號_tb and 承租編號_tb.
    ''' </summary>
    Private Sub Set_土地_租金明細()
        ' Both 承租編號_tb and 流水號_tb must be non-empty; otherwise all ten pickers are blanked in
        ' Custom format and the five amounts are set to 0.
        If 承租編號_tb.Text <> "" And 流水號_tb.Text <> "" Then
            ' The query receives 承租編號_tb.Text for both its second and third parameters.
            SQL_案件管理系統.SQL_案件承租明細查詢(流水號_tb.Text, 承租編號_tb.Text, 承租編號_tb.Text)
            ' Only the first row is read. With no row, the inner Else performs the same
            ' blank-and-zero reset as the outer Else.
            If dr.Read Then
                ' The start date comes from the first 10 characters and the end date from the last
                ' 10, so a 23-character value gives Substring(0, 10) and Substring(13).
                Dim str1 As String = dr("租金明細1時間").ToString
                If String.IsNullOrEmpty(str1) Then
                    租金明細1開始_dtp.CustomFormat = " "
                Else
                    ' The "  -  " marker at the start blanks only the start picker. Otherwise the
                    ' value needs at least 10 characters, and ParseExact follows the current
                    ' culture's date separator for "/".
                    If str1.Substring(0, 5) = "  -  " Then
                        租金明細1開始_dtp.CustomFormat = " "
                    Else
                        租金明細1開始_dtp.CustomFormat = "yyyy/MM/dd"
                        租金明細1開始_dtp.Value = Date.ParseExact(str1.Substring(0, 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                ' The empty case is tested again for the end picker, which only shows the blank
                ' pattern if its Format is already Custom, since this branch sets only
                ' CustomFormat.
                If String.IsNullOrEmpty(str1) Then
                    租金明細1結束_dtp.CustomFormat = " "
                Else
                    ' The end date is taken from the last ten characters, so the marker is looked
                    ' for in the last five.
                    If str1.Substring(str1.Length - 5) = "  -  " Then
                        租金明細1結束_dtp.CustomFormat = " "
                    Else
                        租金明細1結束_dtp.CustomFormat = "yyyy/MM/dd"
                        租金明細1結束_dtp.Value = Date.ParseExact(str1.Substring(str1.Length - 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                ' Slots 2 to 5 repeat this layout, each reading its own 時間 column into its own
                ' pair of pickers.
                Dim str2 As String = dr("租金明細2時間").ToString
                If String.IsNullOrEmpty(str2) Then
                    租金明細2開始_dtp.CustomFormat = " "
                Else
                    If str2.Substring(0, 5) = "  -  " Then
                        租金明細2開始_dtp.CustomFormat = " "
                    Else
                        租金明細2開始_dtp.CustomFormat = "yyyy/MM/dd"
                        租金明細2開始_dtp.Value = Date.ParseExact(str2.Substring(0, 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                If String.IsNullOrEmpty(str2) Then
                    租金明細2結束_dtp.CustomFormat = " "
                Else
                    If str2.Substring(str2.Length - 5) = "  -  " Then
                        租金明細2結束_dtp.CustomFormat = " "
                    Else
                        租金明細2結束_dtp.CustomFormat = "yyyy/MM/dd"
                        租金明細2結束_dtp.Value = Date.ParseExact(str2.Substring(str2.Length - 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                Dim str3 As String = dr("租金明細3時間").ToString
                If String.IsNullOrEmpty(str3) Then
                    租金明細3開始_dtp.CustomFormat = " "
                Else
                    If str3.Substring(0, 5) = "  -  " Then
                        租金明細3開始_dtp.CustomFormat = " "
                    Else
                        租金明細3開始_dtp.CustomFormat = "yyyy/MM/dd"
                        租金明細3開始_dtp.Value = Date.ParseExact(str3.Substring(0, 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                If String.IsNullOrEmpty(str3) Then
                    租金明細3結束_dtp.CustomFormat = " "
                Else
                    If str3.Substring(str3.Length - 5) = "  -  " Then
                        租金明細3結束_dtp.CustomFormat = " "
                    Else
                        租金明細3結束_dtp.CustomFormat = "yyyy/MM/dd"
                        租金明細3結束_dtp.Value = Date.ParseExact(str3.Substring(str3.Length - 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                Dim str4 As String = dr("租金明細4時間").ToString
                If String.IsNullOrEmpty(str4) Then
                    租金明細4開始_dtp.CustomFormat = " "
                Else
                    If str4.Substring(0, 5) = "  -  " Then
                        租金明細4開始_dtp.CustomFormat = " "
                    Else
                        租金明細4開始_dtp.CustomFormat = "yyyy/MM/dd"
                        租金明細4開始_dtp.Value = Date.ParseExact(str4.Substring(0, 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                If String.IsNullOrEmpty(str4) Then
                    租金明細4結束_dtp.CustomFormat = " "
                Else
                    If str4.Substring(str4.Length - 5) = "  -  " Then
                        租金明細4結束_dtp.CustomFormat = " "
                    Else
                        租金明細4結束_dtp.CustomFormat = "yyyy/MM/dd"
                        租金明細4結束_dtp.Value = Date.ParseExact(str4.Substring(str4.Length - 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                ' Slot 5 is the last period. The five 金額 columns follow, loaded with CDec, so a
                ' DBNull amount or one outside a box's Minimum to Maximum range throws.
                Dim str5 As String = dr("租金明細5時間").ToString
                If String.IsNullOrEmpty(str5) Then
                    租金明細5開始_dtp.CustomFormat = " "
                Else
                    If str5.Substring(0, 5) = "  -  " Then
                        租金明細5開始_dtp.CustomFormat = " "
                    Else
                        租金明細5開始_dtp.CustomFormat = "yyyy/MM/dd"
                        租金明細5開始_dtp.Value = Date.ParseExact(str5.Substring(0, 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                If String.IsNullOrEmpty(str5) Then
                    租金明細5結束_dtp.CustomFormat = " "
                Else
                    If str5.Substring(str5.Length - 5) = "  -  " Then
                        租金明細5結束_dtp.CustomFormat = " "
                    Else
                        租金明細5結束_dtp.CustomFormat = "yyyy/MM/dd"
                        租金明細5結束_dtp.Value = Date.ParseExact(str5.Substring(str5.Length - 10), "yyyy/MM/dd", Nothing)
                    End If
                End If

                租金金額1_nud.Value = CDec(dr("租金明細1金額"))
                租金金額2_nud.Value = CDec(dr("租金明細2金額"))
                租金金額3_nud.Value = CDec(dr("租金明細3金額"))
                租金金額4_nud.Value = CDec(dr("租金明細4金額"))
                租金金額5_nud.Value = CDec(dr("租金明細5金額"))

            Else
                租金明細1開始_dtp.Format = DateTimePickerFormat.Custom
                租金明細1開始_dtp.CustomFormat = " "
                租金明細1結束_dtp.Format = DateTimePickerFormat.Custom
                租金明細1結束_dtp.CustomFormat = " "

                租金明細2開始_dtp.Format = DateTimePickerFormat.Custom
                租金明細2開始_dtp.CustomFormat = " "
                租金明細2結束_dtp.Format = DateTimePickerFormat.Custom
                租金明細2結束_dtp.CustomFormat = " "

                租金明細3開始_dtp.Format = DateTimePickerFormat.Custom
                租金明細3開始_dtp.CustomFormat = " "
                租金明細3結束_dtp.Format = DateTimePickerFormat.Custom
                租金明細3結束_dtp.CustomFormat = " "

                租金明細4開始_dtp.Format = DateTimePickerFormat.Custom
                租金明細4開始_dtp.CustomFormat = " "
                租金明細4結束_dtp.Format = DateTimePickerFormat.Custom
                租金明細4結束_dtp.CustomFormat = " "

                租金明細5開始_dtp.Format = DateTimePickerFormat.Custom
                租金明細5開始_dtp.CustomFormat = " "
                租金明細5結束_dtp.Format = DateTimePickerFormat.Custom
                租金明細5結束_dtp.CustomFormat = " "


                租金金額1_nud.Value = 0
                租金金額2_nud.Value = 0
                租金金額3_nud.Value = 0
                租金金額4_nud.Value = 0
                租金金額5_nud.Value = 0

            End If

        Else
            租金明細1開始_dtp.Format = DateTimePickerFormat.Custom
            租金明細1開始_dtp.CustomFormat = " "
            租金明細1結束_dtp.Format = DateTimePickerFormat.Custom
            租金明細1結束_dtp.CustomFormat = " "

            租金明細2開始_dtp.Format = DateTimePickerFormat.Custom
            租金明細2開始_dtp.CustomFormat = " "
            租金明細2結束_dtp.Format = DateTimePickerFormat.Custom
            租金明細2結束_dtp.CustomFormat = " "

            租金明細3開始_dtp.Format = DateTimePickerFormat.Custom
            租金明細3開始_dtp.CustomFormat = " "
            租金明細3結束_dtp.Format = DateTimePickerFormat.Custom
            租金明細3結束_dtp.CustomFormat = " "

            租金明細4開始_dtp.Format = DateTimePickerFormat.Custom
            租金明細4開始_dtp.CustomFormat = " "
            租金明細4結束_dtp.Format = DateTimePickerFormat.Custom
            租金明細4結束_dtp.CustomFormat = " "

            租金明細5開始_dtp.Format = DateTimePickerFormat.Custom
            租金明細5開始_dtp.CustomFormat = " "
            租金明細5結束_dtp.Format = DateTimePickerFormat.Custom
            租金明細5結束_dtp.CustomFormat = " "


            租金金額1_nud.Value = 0
            租金金額2_nud.Value = 0
            租金金額3_nud.Value = 0
            租金金額4_nud.Value = 0
            租金金額5_nud.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the block grid for the current case and then refills 區塊_cb with that case's block
    ''' numbers, running two queries in sequence.
    ''' </summary>
    Private Sub Set_區塊清單()
        Dim ds As New DataSet

        區塊_dgv.DataSource = Nothing
        ds.Clear()

        區塊_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        區塊_dgv.ColumnHeadersHeight = 25
        區塊_dgv.AllowUserToAddRows = False
        區塊_dgv.RowTemplate.Height = 25
        ' The grid query is keyed by the case number in 流水號_tb.Text. An empty box is still sent to
        ' the query, since this method has no guard.
        SQL_案件管理系統.SQL_案件建坪清單(流水號_tb.Text)
        ' The fill reads the adapter prepared by the call above, and conn is closed as soon as the
        ' table is bound.
        da.Fill(ds)
        區塊_dgv.DataSource = ds.Tables(0)
        conn.Close()

        區塊_dgv.Columns(0).Visible = False
        區塊_dgv.Columns(1).Visible = False


        區塊_dgv.EditMode = DataGridViewEditMode.EditOnEnter
        區塊_dgv.Columns("坪數").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        區塊_dgv.Columns("面寬(米)").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        區塊_dgv.Columns("深度(米)").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Hides every column from index 7 on, so with 0 and 1 hidden only indices 2 to 6 stay
        ' visible.
        For i = 7 To 區塊_dgv.Columns.Count - 1
            區塊_dgv.Columns(i).Visible = False
        Next
        區塊_dgv.PerformLayout()  ' Fill widths anew for the shown columns (Mono keeps the old ones)

        區塊計算()
        ' The second query runs only after conn was closed by the grid load. It leaves its rows in
        ' dr for the loop below, after 區塊計算 has worked on the freshly bound grid.
        SQL_案件管理系統.SQL_建坪類別(流水號_tb.Text)

        區塊_cb.Items.Clear()
        區塊_cb.Items.Add("")
        ' The combo is cleared and given an empty first item, then each row's 建坪編號 is appended in
        ' reader order. Duplicate values are added as they come, and no rows leaves just the empty
        ' item.
        While dr.Read
            區塊_cb.Items.Add(dr("建坪編號"))
        End While
        ' conn is closed after the reader is exhausted, so the next query that runs is not blocked
        ' by this reader's connection.
        conn.Close()

    End Sub

End Class
