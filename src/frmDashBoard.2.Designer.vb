Partial Class frmDashBoard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea7 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend7 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series7 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea9 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend9 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea10 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend10 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series10 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim VerticalLineAnnotation1 As System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation = New System.Windows.Forms.DataVisualization.Charting.VerticalLineAnnotation()
        Dim ChartArea11 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend11 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Label9.Location = New System.Drawing.Point(3, 110)
        Label9.Margin = New System.Windows.Forms.Padding(3)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(118, 20)
        Label9.TabIndex = 5
        Label9.Text = "Net Sales"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.Location = New System.Drawing.Point(129, 86)
        Label10.Margin = New System.Windows.Forms.Padding(5)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(91, 16)
        Label10.TabIndex = 6
        Label10.Text = "0000"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label14.Location = New System.Drawing.Point(129, 112)
        Label14.Margin = New System.Windows.Forms.Padding(5)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(91, 16)
        Label14.TabIndex = 7
        Label14.Text = "0000"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Label16.AutoSize = True
        Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label16.Location = New System.Drawing.Point(129, 138)
        Label16.Margin = New System.Windows.Forms.Padding(5)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(91, 16)
        Label16.TabIndex = 8
        Label16.Text = "0000"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label18.Location = New System.Drawing.Point(3, 136)
        Label18.Margin = New System.Windows.Forms.Padding(3)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(118, 20)
        Label18.TabIndex = 9
        Label18.Text = "Net Purchase"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Label20.AutoSize = True
        Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label20.Location = New System.Drawing.Point(3, 162)
        Label20.Margin = New System.Windows.Forms.Padding(3)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(118, 20)
        Label20.TabIndex = 10
        Label20.Text = "Cash Receipt"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Label21.AutoSize = True
        Label21.Dock = System.Windows.Forms.DockStyle.Fill
        Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label21.Location = New System.Drawing.Point(3, 188)
        Label21.Margin = New System.Windows.Forms.Padding(3)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(118, 20)
        Label21.TabIndex = 11
        Label21.Text = "Cash Payment"
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanelDCS8
        '
        Me.TableLayoutPanelDCS8.ColumnCount = 2
        TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanelDCS8, 2)
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS8.Controls.Add(Label23, 0, 1)
        Me.TableLayoutPanelDCS8.Controls.Add(Label22, 0, 0)
        Me.TableLayoutPanelDCS8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS8.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS8.Name = "TableLayoutPanelDCS8"
        Me.TableLayoutPanelDCS8.RowCount = 2
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 42.85714!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 57.14286!))
        Me.TableLayoutPanelDCS8.Size = New System.Drawing.Size(219, 49)
        Me.TableLayoutPanelDCS8.TabIndex = 12
        '
        'Label23
        '
        Label23.AutoSize = True
        Me.TableLayoutPanelDCS8.SetColumnSpan(Label23, 2)
        Label23.Dock = System.Windows.Forms.DockStyle.Fill
        Label23.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label23.Location = New System.Drawing.Point(5, 25)
        Label23.Margin = New System.Windows.Forms.Padding(5)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(209, 19)
        Label23.TabIndex = 4
        Label23.Text = "0000"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Label22.AutoSize = True
        Me.TableLayoutPanelDCS8.SetColumnSpan(Label22, 2)
        Label22.Dock = System.Windows.Forms.DockStyle.Fill
        Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label22.Location = New System.Drawing.Point(3, 3)
        Label22.Margin = New System.Windows.Forms.Padding(3)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(213, 14)
        Label22.TabIndex = 3
        Label22.Text = "Opening Cash Balance"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChartArea3
        '
        ChartArea3.Name = "ChartArea1"
        chartSales.ChartAreas.Add(ChartArea3)
        Me.TableLayoutPanelDCS3.SetColumnSpan(Me.chartSales, 2)
        Me.chartSales.Dock = System.Windows.Forms.DockStyle.Fill
        Legend3.Name = "Legend1"
        Me.chartSales.Legends.Add(Legend3)
        Me.chartSales.Location = New System.Drawing.Point(18, 279)
        Me.chartSales.Name = "chartSales"
        Me.chartSales.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.SemiTransparent
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.Legend = "Legend1"
        Series3.Name = "Series1"
        Series3.YValuesPerPoint = 2
        Me.chartSales.Series.Add(Series3)
        Me.chartSales.Size = New System.Drawing.Size(545, 225)
        Me.chartSales.TabIndex = 57
        Me.chartSales.Text = "Chart4"
        Title1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title1.Name = "Title1"
        Title1.Text = "Sales Chart"
        Me.chartSales.Titles.Add(Title1)
        '
        'tabDisplay
        '
        Me.tabDisplay.Controls.Add(Me.tlpGenDisplayOuter)
        Me.tabDisplay.Location = New System.Drawing.Point(4, 41)
        Me.tabDisplay.Name = "tabDisplay"
        Me.tabDisplay.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDisplay.Size = New System.Drawing.Size(572, 513)
        Me.tabDisplay.TabIndex = 1
        Me.tabDisplay.Text = "Display Tab"
        Me.tabDisplay.UseVisualStyleBackColor = True
        '
        'tlpGenDisplayOuter
        '
        Me.tlpGenDisplayOuter.ColumnCount = 3
        Me.tlpGenDisplayOuter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpGenDisplayOuter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpGenDisplayOuter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.tlpGenDisplayOuter.Controls.Add(Me.dgvDisplay, 1, 1)
        Me.tlpGenDisplayOuter.Controls.Add(Me.lblDisplayHeading, 1, 0)
        Me.tlpGenDisplayOuter.Controls.Add(Me.tlpGenDisplayMain, 1, 2)
        Me.tlpGenDisplayOuter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpGenDisplayOuter.Location = New System.Drawing.Point(3, 3)
        Me.tlpGenDisplayOuter.Name = "tlpGenDisplayOuter"
        Me.tlpGenDisplayOuter.RowCount = 3
        Me.tlpGenDisplayOuter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpGenDisplayOuter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpGenDisplayOuter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 196.0!))
        Me.tlpGenDisplayOuter.Size = New System.Drawing.Size(566, 507)
        Me.tlpGenDisplayOuter.TabIndex = 0
        '
        'dgvDisplay
        '
        Me.dgvDisplay.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvDisplay.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgvDisplay.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDisplay.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDisplay.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDisplay.Location = New System.Drawing.Point(20, 30)
        Me.dgvDisplay.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvDisplay.MultiSelect = False
        Me.dgvDisplay.Name = "dgvDisplay"
        Me.dgvDisplay.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvDisplay.Size = New System.Drawing.Size(527, 281)
        Me.dgvDisplay.TabIndex = 57
        '
        'lblDisplayHeading
        '
        Me.lblDisplayHeading.AutoSize = True
        Me.lblDisplayHeading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDisplayHeading.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplayHeading.Location = New System.Drawing.Point(25, 5)
        Me.lblDisplayHeading.Margin = New System.Windows.Forms.Padding(5)
        Me.lblDisplayHeading.Name = "lblDisplayHeading"
        Me.lblDisplayHeading.Size = New System.Drawing.Size(517, 20)
        Me.lblDisplayHeading.TabIndex = 56
        Me.lblDisplayHeading.Text = "Cheques Pending (Manage your Post Dated Cheques)"
        Me.lblDisplayHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tlpGenDisplayMain
        '
        Me.tlpGenDisplayMain.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpGenDisplayMain.ColumnCount = 2
        Me.tlpGenDisplayMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpGenDisplayMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 226.0!))
        Me.tlpGenDisplayMain.Controls.Add(Me.tabDisplayTotaling, 1, 0)
        Me.tlpGenDisplayMain.Controls.Add(Me.chartDisplay, 0, 0)
        Me.tlpGenDisplayMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpGenDisplayMain.Location = New System.Drawing.Point(23, 314)
        Me.tlpGenDisplayMain.Name = "tlpGenDisplayMain"
        Me.tlpGenDisplayMain.RowCount = 1
        Me.tlpGenDisplayMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpGenDisplayMain.Size = New System.Drawing.Size(521, 190)
        Me.tlpGenDisplayMain.TabIndex = 58
        '
        'tabDisplayTotaling
        '
        Me.tabDisplayTotaling.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.tabDisplayTotaling.ColumnCount = 2
        Me.tabDisplayTotaling.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tabDisplayTotaling.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tabDisplayTotaling.Controls.Add(Me.lblFooter1, 0, 3)
        Me.tabDisplayTotaling.Controls.Add(Me.lblFooter3, 0, 1)
        Me.tabDisplayTotaling.Controls.Add(Me.lblFooter4, 0, 0)
        Me.tabDisplayTotaling.Controls.Add(Me.lblFooter2, 0, 2)
        Me.tabDisplayTotaling.Controls.Add(Me.txtFooter4, 1, 0)
        Me.tabDisplayTotaling.Controls.Add(Me.txtFooter3, 1, 1)
        Me.tabDisplayTotaling.Controls.Add(Me.txtFooter2, 1, 2)
        Me.tabDisplayTotaling.Controls.Add(Me.txtFooter1, 1, 3)
        Me.tabDisplayTotaling.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabDisplayTotaling.Location = New System.Drawing.Point(297, 4)
        Me.tabDisplayTotaling.Name = "tabDisplayTotaling"
        Me.tabDisplayTotaling.RowCount = 4
        Me.tabDisplayTotaling.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tabDisplayTotaling.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tabDisplayTotaling.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tabDisplayTotaling.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tabDisplayTotaling.Size = New System.Drawing.Size(220, 182)
        Me.tabDisplayTotaling.TabIndex = 0
        '
        'lblFooter1
        '
        Me.lblFooter1.AutoSize = True
        Me.lblFooter1.DisableRightButtonSwap = False
        Me.lblFooter1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFooter1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFooter1.Location = New System.Drawing.Point(7, 142)
        Me.lblFooter1.Margin = New System.Windows.Forms.Padding(5)
        Me.lblFooter1.Name = "lblFooter1"
        Me.lblFooter1.SecondaryText = Nothing
        Me.lblFooter1.Size = New System.Drawing.Size(97, 33)
        Me.lblFooter1.TabIndex = 0
        Me.lblFooter1.Text = "Footer 1"
        Me.lblFooter1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFooter3
        '
        Me.lblFooter3.AutoSize = True
        Me.lblFooter3.DisableRightButtonSwap = False
        Me.lblFooter3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFooter3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFooter3.Location = New System.Drawing.Point(7, 52)
        Me.lblFooter3.Margin = New System.Windows.Forms.Padding(5)
        Me.lblFooter3.Name = "lblFooter3"
        Me.lblFooter3.SecondaryText = Nothing
        Me.lblFooter3.Size = New System.Drawing.Size(97, 33)
        Me.lblFooter3.TabIndex = 2
        Me.lblFooter3.Text = "Footer 1"
        Me.lblFooter3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFooter4
        '
        Me.lblFooter4.AutoSize = True
        Me.lblFooter4.DisableRightButtonSwap = False
        Me.lblFooter4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFooter4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFooter4.Location = New System.Drawing.Point(7, 7)
        Me.lblFooter4.Margin = New System.Windows.Forms.Padding(5)
        Me.lblFooter4.Name = "lblFooter4"
        Me.lblFooter4.SecondaryText = Nothing
        Me.lblFooter4.Size = New System.Drawing.Size(97, 33)
        Me.lblFooter4.TabIndex = 3
        Me.lblFooter4.Text = "Footer 1"
        Me.lblFooter4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFooter2
        '
        Me.lblFooter2.AutoSize = True
        Me.lblFooter2.DisableRightButtonSwap = False
        Me.lblFooter2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFooter2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFooter2.Location = New System.Drawing.Point(7, 97)
        Me.lblFooter2.Margin = New System.Windows.Forms.Padding(5)
        Me.lblFooter2.Name = "lblFooter2"
        Me.lblFooter2.SecondaryText = Nothing
        Me.lblFooter2.Size = New System.Drawing.Size(97, 33)
        Me.lblFooter2.TabIndex = 4
        Me.lblFooter2.Text = "Footer 1"
        Me.lblFooter2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFooter4
        '
        Me.txtFooter4.AutoSize = True
        Me.txtFooter4.DisableRightButtonSwap = False
        Me.txtFooter4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFooter4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFooter4.Location = New System.Drawing.Point(116, 7)
        Me.txtFooter4.Margin = New System.Windows.Forms.Padding(5)
        Me.txtFooter4.Name = "txtFooter4"
        Me.txtFooter4.SecondaryText = Nothing
        Me.txtFooter4.Size = New System.Drawing.Size(97, 33)
        Me.txtFooter4.TabIndex = 5
        Me.txtFooter4.Text = "000000"
        Me.txtFooter4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFooter3
        '
        Me.txtFooter3.AutoSize = True
        Me.txtFooter3.DisableRightButtonSwap = False
        Me.txtFooter3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFooter3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFooter3.Location = New System.Drawing.Point(116, 52)
        Me.txtFooter3.Margin = New System.Windows.Forms.Padding(5)
        Me.txtFooter3.Name = "txtFooter3"
        Me.txtFooter3.SecondaryText = Nothing
        Me.txtFooter3.Size = New System.Drawing.Size(97, 33)
        Me.txtFooter3.TabIndex = 6
        Me.txtFooter3.Text = "000000"
        Me.txtFooter3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFooter2
        '
        Me.txtFooter2.AutoSize = True
        Me.txtFooter2.DisableRightButtonSwap = False
        Me.txtFooter2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFooter2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFooter2.Location = New System.Drawing.Point(116, 97)
        Me.txtFooter2.Margin = New System.Windows.Forms.Padding(5)
        Me.txtFooter2.Name = "txtFooter2"
        Me.txtFooter2.SecondaryText = Nothing
        Me.txtFooter2.Size = New System.Drawing.Size(97, 33)
        Me.txtFooter2.TabIndex = 7
        Me.txtFooter2.Text = "000000"
        Me.txtFooter2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFooter1
        '
        Me.txtFooter1.AutoSize = True
        Me.txtFooter1.DisableRightButtonSwap = False
        Me.txtFooter1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFooter1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFooter1.Location = New System.Drawing.Point(116, 142)
        Me.txtFooter1.Margin = New System.Windows.Forms.Padding(5)
        Me.txtFooter1.Name = "txtFooter1"
        Me.txtFooter1.SecondaryText = Nothing
        Me.txtFooter1.Size = New System.Drawing.Size(97, 33)
        Me.txtFooter1.TabIndex = 8
        Me.txtFooter1.Text = "000000"
        Me.txtFooter1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChartArea4
        '
        ChartArea4.Name = "ChartArea1"
        Me.chartDisplay.ChartAreas.Add(ChartArea4)
        Me.chartDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Legend4.Name = "Legend1"
        Me.chartDisplay.Legends.Add(Legend4)
        Me.chartDisplay.Location = New System.Drawing.Point(4, 4)
        Me.chartDisplay.Name = "chartDisplay"
        Series4.ChartArea = "ChartArea1"
        Series4.Legend = "Legend1"
        Series4.Name = "Series1"
        Me.chartDisplay.Series.Add(Series4)
        Me.chartDisplay.Size = New System.Drawing.Size(286, 182)
        Me.chartDisplay.TabIndex = 1
        Me.chartDisplay.Text = "Chart5"
        '
        'tabAnalyseMe
        '
        Me.tabAnalyseMe.Controls.Add(Me.TableLayoutPanelDCS17)
        Me.tabAnalyseMe.Location = New System.Drawing.Point(4, 41)
        Me.tabAnalyseMe.Name = "tabAnalyseMe"
        Me.tabAnalyseMe.Size = New System.Drawing.Size(572, 513)
        Me.tabAnalyseMe.TabIndex = 3
        Me.tabAnalyseMe.Text = "Analyse me"
        Me.tabAnalyseMe.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS17
        '
        Me.TableLayoutPanelDCS17.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanelDCS17.ColumnCount = 3
        Me.TableLayoutPanelDCS17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.042179!))
        Me.TableLayoutPanelDCS17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 95.95782!))
        Me.TableLayoutPanelDCS17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutPanelDCS17.Controls.Add(Me.lblAnalysisheading, 1, 0)
        Me.TableLayoutPanelDCS17.Controls.Add(Me.TableLayoutPanelDCS16, 1, 1)
        Me.TableLayoutPanelDCS17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS17.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS17.Name = "TableLayoutPanelDCS17"
        Me.TableLayoutPanelDCS17.Padding = New System.Windows.Forms.Padding(5)
        Me.TableLayoutPanelDCS17.RowCount = 3
        Me.TableLayoutPanelDCS17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.670782!))
        Me.TableLayoutPanelDCS17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 90.32922!))
        Me.TableLayoutPanelDCS17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS17.Size = New System.Drawing.Size(572, 513)
        Me.TableLayoutPanelDCS17.TabIndex = 1
        '
        'lblAnalysisheading
        '
        Me.lblAnalysisheading.AutoSize = True
        Me.lblAnalysisheading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAnalysisheading.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnalysisheading.Location = New System.Drawing.Point(30, 11)
        Me.lblAnalysisheading.Margin = New System.Windows.Forms.Padding(5)
        Me.lblAnalysisheading.Name = "lblAnalysisheading"
        Me.lblAnalysisheading.Size = New System.Drawing.Size(441, 36)
        Me.lblAnalysisheading.TabIndex = 56
        Me.lblAnalysisheading.Text = "Smart Business Analyser"
        Me.lblAnalysisheading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS16
        '
        Me.TableLayoutPanelDCS16.AutoScroll = True
        Me.TableLayoutPanelDCS16.ColumnCount = 2
        Me.TableLayoutPanelDCS16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.36293!))
        Me.TableLayoutPanelDCS16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.63707!))
        Me.TableLayoutPanelDCS16.Controls.Add(Me.dgvDroppedCustomers, 1, 5)
        Me.TableLayoutPanelDCS16.Controls.Add(Me.LabelDCS19, 0, 5)
        Me.TableLayoutPanelDCS16.Controls.Add(Me.dgvTopCustomers, 1, 4)
        Me.TableLayoutPanelDCS16.Controls.Add(Me.lblTopCustomers, 0, 4)
        Me.TableLayoutPanelDCS16.Controls.Add(Me.LabelDCS17, 0, 3)
        Me.TableLayoutPanelDCS16.Controls.Add(Me.dgvthisYearSalesVsLastYear, 1, 3)
        Me.TableLayoutPanelDCS16.Controls.Add(Me.chartSales30Days, 1, 2)
        Me.TableLayoutPanelDCS16.Controls.Add(Me.lblTodaysSales, 0, 2)
        Me.TableLayoutPanelDCS16.Controls.Add(Me.chartRepeatcustomer, 1, 1)
        Me.TableLayoutPanelDCS16.Controls.Add(Me.lblrepeatCustomers, 0, 1)
        Me.TableLayoutPanelDCS16.Controls.Add(Me.LBLnEWcUSTOMER, 0, 0)
        Me.TableLayoutPanelDCS16.Controls.Add(Me.ChartnewCustomers, 1, 0)
        Me.TableLayoutPanelDCS16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS16.Location = New System.Drawing.Point(28, 56)
        Me.TableLayoutPanelDCS16.Name = "TableLayoutPanelDCS16"
        Me.TableLayoutPanelDCS16.RowCount = 10
        Me.TableLayoutPanelDCS16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanelDCS16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanelDCS16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanelDCS16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanelDCS16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanelDCS16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanelDCS16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanelDCS16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanelDCS16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanelDCS16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanelDCS16.Size = New System.Drawing.Size(445, 426)
        Me.TableLayoutPanelDCS16.TabIndex = 57
        '
        'dgvDroppedCustomers
        '
        Me.dgvDroppedCustomers.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvDroppedCustomers.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgvDroppedCustomers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDroppedCustomers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDroppedCustomers.ColumnHeadersVisible = False
        Me.dgvDroppedCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDroppedCustomers.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDroppedCustomers.Location = New System.Drawing.Point(158, 1005)
        Me.dgvDroppedCustomers.Margin = New System.Windows.Forms.Padding(5)
        Me.dgvDroppedCustomers.MultiSelect = False
        Me.dgvDroppedCustomers.Name = "dgvDroppedCustomers"
        Me.dgvDroppedCustomers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvDroppedCustomers.Size = New System.Drawing.Size(283, 190)
        Me.dgvDroppedCustomers.TabIndex = 60
        '
        'LabelDCS19
        '
        Me.LabelDCS19.AutoSize = True
        Me.LabelDCS19.DisableRightButtonSwap = False
        Me.LabelDCS19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS19.Location = New System.Drawing.Point(3, 1000)
        Me.LabelDCS19.Name = "LabelDCS19"
        Me.LabelDCS19.SecondaryText = Nothing
        Me.LabelDCS19.Size = New System.Drawing.Size(147, 200)
        Me.LabelDCS19.TabIndex = 59
        Me.LabelDCS19.Text = "Dropped Customers"
        '
        'dgvTopCustomers
        '
        Me.dgvTopCustomers.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvTopCustomers.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgvTopCustomers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvTopCustomers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTopCustomers.ColumnHeadersVisible = False
        Me.dgvTopCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTopCustomers.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvTopCustomers.Location = New System.Drawing.Point(158, 805)
        Me.dgvTopCustomers.Margin = New System.Windows.Forms.Padding(5)
        Me.dgvTopCustomers.MultiSelect = False
        Me.dgvTopCustomers.Name = "dgvTopCustomers"
        Me.dgvTopCustomers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvTopCustomers.Size = New System.Drawing.Size(283, 190)
        Me.dgvTopCustomers.TabIndex = 58
        '
        'lblTopCustomers
        '
        Me.lblTopCustomers.AutoSize = True
        Me.lblTopCustomers.DisableRightButtonSwap = False
        Me.lblTopCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTopCustomers.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTopCustomers.Location = New System.Drawing.Point(3, 800)
        Me.lblTopCustomers.Name = "lblTopCustomers"
        Me.lblTopCustomers.SecondaryText = Nothing
        Me.lblTopCustomers.Size = New System.Drawing.Size(147, 200)
        Me.lblTopCustomers.TabIndex = 57
        Me.lblTopCustomers.Text = "Top 20 Customers. ( Keep good relation with them"
        '
        'LabelDCS17
        '
        Me.LabelDCS17.AutoSize = True
        Me.LabelDCS17.DisableRightButtonSwap = False
        Me.LabelDCS17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS17.Location = New System.Drawing.Point(5, 605)
        Me.LabelDCS17.Margin = New System.Windows.Forms.Padding(5)
        Me.LabelDCS17.Name = "LabelDCS17"
        Me.LabelDCS17.SecondaryText = Nothing
        Me.LabelDCS17.Size = New System.Drawing.Size(143, 190)
        Me.LabelDCS17.TabIndex = 56
        Me.LabelDCS17.Text = "Sales Comparison With last year"
        Me.LabelDCS17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvthisYearSalesVsLastYear
        '
        Me.dgvthisYearSalesVsLastYear.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgvthisYearSalesVsLastYear.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgvthisYearSalesVsLastYear.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvthisYearSalesVsLastYear.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvthisYearSalesVsLastYear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvthisYearSalesVsLastYear.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvthisYearSalesVsLastYear.Location = New System.Drawing.Point(158, 605)
        Me.dgvthisYearSalesVsLastYear.Margin = New System.Windows.Forms.Padding(5)
        Me.dgvthisYearSalesVsLastYear.MultiSelect = False
        Me.dgvthisYearSalesVsLastYear.Name = "dgvthisYearSalesVsLastYear"
        Me.dgvthisYearSalesVsLastYear.RowHeadersVisible = False
        Me.dgvthisYearSalesVsLastYear.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvthisYearSalesVsLastYear.Size = New System.Drawing.Size(283, 190)
        Me.dgvthisYearSalesVsLastYear.TabIndex = 55
        '
        'ChartArea7
        '
        ChartArea7.Name = "ChartArea1"
        Me.chartSales30Days.ChartAreas.Add(ChartArea7)
        Me.chartSales30Days.Dock = System.Windows.Forms.DockStyle.Fill
        Legend7.Name = "Legend1"
        Me.chartSales30Days.Legends.Add(Legend7)
        Me.chartSales30Days.Location = New System.Drawing.Point(156, 403)
        Me.chartSales30Days.Name = "chartSales30Days"
        Series7.ChartArea = "ChartArea1"
        Series7.Legend = "Legend1"
        Series7.Name = "Series1"
        Me.chartSales30Days.Series.Add(Series7)
        Me.chartSales30Days.Size = New System.Drawing.Size(287, 194)
        Me.chartSales30Days.TabIndex = 5
        Me.chartSales30Days.Text = "Chart7"
        '
        'lblTodaysSales
        '
        Me.lblTodaysSales.AutoSize = True
        Me.lblTodaysSales.DisableRightButtonSwap = False
        Me.lblTodaysSales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTodaysSales.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTodaysSales.Location = New System.Drawing.Point(5, 405)
        Me.lblTodaysSales.Margin = New System.Windows.Forms.Padding(5)
        Me.lblTodaysSales.Name = "lblTodaysSales"
        Me.lblTodaysSales.SecondaryText = Nothing
        Me.lblTodaysSales.Size = New System.Drawing.Size(143, 190)
        Me.lblTodaysSales.TabIndex = 4
        Me.lblTodaysSales.Text = "You have a short of bill on today compared to average Balance"
        Me.lblTodaysSales.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChartArea9
        '
        ChartArea9.Name = "ChartArea1"
        Me.chartRepeatcustomer.ChartAreas.Add(ChartArea9)
        Me.chartRepeatcustomer.Dock = System.Windows.Forms.DockStyle.Fill
        Legend9.Name = "Legend1"
        Me.chartRepeatcustomer.Legends.Add(Legend9)
        Me.chartRepeatcustomer.Location = New System.Drawing.Point(156, 203)
        Me.chartRepeatcustomer.Name = "chartRepeatcustomer"
        Series9.ChartArea = "ChartArea1"
        Series9.Legend = "Legend1"
        Series9.Name = "Series1"
        Me.chartRepeatcustomer.Series.Add(Series9)
        Me.chartRepeatcustomer.Size = New System.Drawing.Size(287, 194)
        Me.chartRepeatcustomer.TabIndex = 3
        Me.chartRepeatcustomer.Text = "Chart6"
        '
        'lblrepeatCustomers
        '
        Me.lblrepeatCustomers.AutoSize = True
        Me.lblrepeatCustomers.DisableRightButtonSwap = False
        Me.lblrepeatCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblrepeatCustomers.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblrepeatCustomers.Location = New System.Drawing.Point(5, 205)
        Me.lblrepeatCustomers.Margin = New System.Windows.Forms.Padding(5)
        Me.lblrepeatCustomers.Name = "lblrepeatCustomers"
        Me.lblrepeatCustomers.SecondaryText = Nothing
        Me.lblrepeatCustomers.Size = New System.Drawing.Size(143, 190)
        Me.lblrepeatCustomers.TabIndex = 2
        Me.lblrepeatCustomers.Text = "You have 20  Repeat Customers"
        Me.lblrepeatCustomers.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLnEWcUSTOMER
        '
        Me.LBLnEWcUSTOMER.AutoSize = True
        Me.LBLnEWcUSTOMER.DisableRightButtonSwap = False
        Me.LBLnEWcUSTOMER.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LBLnEWcUSTOMER.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLnEWcUSTOMER.Location = New System.Drawing.Point(5, 5)
        Me.LBLnEWcUSTOMER.Margin = New System.Windows.Forms.Padding(5)
        Me.LBLnEWcUSTOMER.Name = "LBLnEWcUSTOMER"
        Me.LBLnEWcUSTOMER.SecondaryText = Nothing
        Me.LBLnEWcUSTOMER.Size = New System.Drawing.Size(143, 190)
        Me.LBLnEWcUSTOMER.TabIndex = 0
        Me.LBLnEWcUSTOMER.Text = "You have 3 new customers"
        Me.LBLnEWcUSTOMER.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChartArea10
        '
        ChartArea10.Name = "ChartArea1"
        Me.ChartnewCustomers.ChartAreas.Add(ChartArea10)
        Me.ChartnewCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Legend10.Name = "Legend1"
        Me.ChartnewCustomers.Legends.Add(Legend10)
        Me.ChartnewCustomers.Location = New System.Drawing.Point(156, 3)
        Me.ChartnewCustomers.Name = "ChartnewCustomers"
        Series10.ChartArea = "ChartArea1"
        Series10.Legend = "Legend1"
        Series10.Name = "Series1"
        Me.ChartnewCustomers.Series.Add(Series10)
        Me.ChartnewCustomers.Size = New System.Drawing.Size(287, 194)
        Me.ChartnewCustomers.TabIndex = 1
        Me.ChartnewCustomers.Text = "Chart5"
        '
        'tabStockRequests
        '
        Me.tabStockRequests.Location = New System.Drawing.Point(4, 41)
        Me.tabStockRequests.Name = "tabStockRequests"
        Me.tabStockRequests.Size = New System.Drawing.Size(572, 513)
        Me.tabStockRequests.TabIndex = 4
        Me.tabStockRequests.Text = "Pending Stock Requests"
        Me.tabStockRequests.UseVisualStyleBackColor = True
        '
        'TabAuthorisation
        '
        Me.TabAuthorisation.Location = New System.Drawing.Point(4, 41)
        Me.TabAuthorisation.Name = "TabAuthorisation"
        Me.TabAuthorisation.Size = New System.Drawing.Size(572, 513)
        Me.TabAuthorisation.TabIndex = 5
        Me.TabAuthorisation.Text = "Waiting for Authorisations"
        Me.TabAuthorisation.UseVisualStyleBackColor = True
        '
        'tabItemExpiry
        '
        Me.tabItemExpiry.BackColor = System.Drawing.Color.PeachPuff
        Me.tabItemExpiry.Controls.Add(Me.dgvExpiryItems)
        Me.tabItemExpiry.Location = New System.Drawing.Point(4, 41)
        Me.tabItemExpiry.Name = "tabItemExpiry"
        Me.tabItemExpiry.Padding = New System.Windows.Forms.Padding(3)
        Me.tabItemExpiry.Size = New System.Drawing.Size(572, 513)
        Me.tabItemExpiry.TabIndex = 6
        Me.tabItemExpiry.Text = "Expired Item Notification"
        '
        'dgvExpiryItems
        '
        Me.dgvExpiryItems.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvExpiryItems.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgvExpiryItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvExpiryItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvExpiryItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvExpiryItems.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvExpiryItems.Location = New System.Drawing.Point(3, 3)
        Me.dgvExpiryItems.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvExpiryItems.MultiSelect = False
        Me.dgvExpiryItems.Name = "dgvExpiryItems"
        Me.dgvExpiryItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvExpiryItems.Size = New System.Drawing.Size(566, 507)
        Me.dgvExpiryItems.TabIndex = 58
        '
        'TbVisitedSuppliers
        '
        Me.TbVisitedSuppliers.Controls.Add(Me.dgvVisitedSuppliers)
        Me.TbVisitedSuppliers.Location = New System.Drawing.Point(4, 41)
        Me.TbVisitedSuppliers.Name = "TbVisitedSuppliers"
        Me.TbVisitedSuppliers.Size = New System.Drawing.Size(572, 513)
        Me.TbVisitedSuppliers.TabIndex = 7
        Me.TbVisitedSuppliers.Text = "Visited Suppliers"
        Me.TbVisitedSuppliers.UseVisualStyleBackColor = True
        '
        'dgvVisitedSuppliers
        '
        Me.dgvVisitedSuppliers.AllowUserToAddRows = False
        Me.dgvVisitedSuppliers.AllowUserToDeleteRows = False
        Me.dgvVisitedSuppliers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVisitedSuppliers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvVisitedSuppliers.Location = New System.Drawing.Point(0, 0)
        Me.dgvVisitedSuppliers.Name = "dgvVisitedSuppliers"
        Me.dgvVisitedSuppliers.ReadOnly = True
        Me.dgvVisitedSuppliers.Size = New System.Drawing.Size(572, 513)
        Me.dgvVisitedSuppliers.TabIndex = 0
        '
        'tabSalesVsPurchase
        '
        Me.tabSalesVsPurchase.Controls.Add(Me.grSalesVsPurchase)
        Me.tabSalesVsPurchase.Location = New System.Drawing.Point(4, 41)
        Me.tabSalesVsPurchase.Name = "tabSalesVsPurchase"
        Me.tabSalesVsPurchase.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSalesVsPurchase.Size = New System.Drawing.Size(572, 513)
        Me.tabSalesVsPurchase.TabIndex = 8
        Me.tabSalesVsPurchase.Text = "Sales Vs Purchase"
        Me.tabSalesVsPurchase.UseVisualStyleBackColor = True
        '
        'VerticalLineAnnotation1
        '
        VerticalLineAnnotation1.Name = "VerticalLineAnnotation1"
        Me.grSalesVsPurchase.Annotations.Add(VerticalLineAnnotation1)
        ChartArea11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        ChartArea11.Name = "ChartArea1"
        Me.grSalesVsPurchase.ChartAreas.Add(ChartArea11)
        Me.grSalesVsPurchase.Dock = System.Windows.Forms.DockStyle.Fill
        Legend11.Name = "Legend1"
        Me.grSalesVsPurchase.Legends.Add(Legend11)
        Me.grSalesVsPurchase.Location = New System.Drawing.Point(3, 3)
        Me.grSalesVsPurchase.Name = "grSalesVsPurchase"
        Me.grSalesVsPurchase.Size = New System.Drawing.Size(566, 507)
        Me.grSalesVsPurchase.SuppressExceptions = True
        Me.grSalesVsPurchase.TabIndex = 4
        Me.grSalesVsPurchase.Text = "Chart5"
        '
        'tlpTopBoxes
        '
        Me.tlpTopBoxes.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpTopBoxes.ColumnCount = 4
        Me.tlpTopBoxes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpTopBoxes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpTopBoxes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpTopBoxes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpTopBoxes.Controls.Add(Me.TableLayoutPanel5, 3, 0)
        Me.tlpTopBoxes.Controls.Add(Me.TableLayoutPanel4, 2, 0)
        Me.tlpTopBoxes.Controls.Add(Me.TableLayoutPanel3, 1, 0)
        Me.tlpTopBoxes.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.tlpTopBoxes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpTopBoxes.Location = New System.Drawing.Point(246, 3)
        Me.tlpTopBoxes.Name = "tlpTopBoxes"
        Me.tlpTopBoxes.RowCount = 1
        Me.tlpTopBoxes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTopBoxes.Size = New System.Drawing.Size(580, 102)
        Me.tlpTopBoxes.TabIndex = 4
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.89933!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.10067!))
        Me.TableLayoutPanel5.Controls.Add(Me.txtSuppliers, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.lblPyable, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.PictureBox5, 0, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(436, 4)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.86047!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 58.13953!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(140, 94)
        Me.TableLayoutPanel5.TabIndex = 3
        '
        'txtSuppliers
        '
        Me.txtSuppliers.AutoSize = True
        Me.txtSuppliers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSuppliers.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuppliers.Location = New System.Drawing.Point(53, 44)
        Me.txtSuppliers.Margin = New System.Windows.Forms.Padding(5)
        Me.txtSuppliers.Name = "txtSuppliers"
    End Sub

End Class
