Partial Class frmOffers
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        '
        'chkWeek2Thursday
        '
        Me.chkWeek2Thursday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek2Thursday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek2Thursday.Location = New System.Drawing.Point(380, 62)
        Me.chkWeek2Thursday.Name = "chkWeek2Thursday"
        Me.chkWeek2Thursday.Size = New System.Drawing.Size(71, 19)
        Me.chkWeek2Thursday.TabIndex = 33
        Me.chkWeek2Thursday.UseVisualStyleBackColor = False
        '
        'chkWeek3Thursday
        '
        Me.chkWeek3Thursday.AutoSize = True
        Me.chkWeek3Thursday.BackColor = System.Drawing.Color.Magenta
        Me.chkWeek3Thursday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek3Thursday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek3Thursday.Location = New System.Drawing.Point(380, 90)
        Me.chkWeek3Thursday.Name = "chkWeek3Thursday"
        Me.chkWeek3Thursday.Size = New System.Drawing.Size(71, 19)
        Me.chkWeek3Thursday.TabIndex = 34
        Me.chkWeek3Thursday.UseVisualStyleBackColor = False
        '
        'chkWeek4Thursday
        '
        Me.chkWeek4Thursday.AutoSize = True
        Me.chkWeek4Thursday.BackColor = System.Drawing.Color.Magenta
        Me.chkWeek4Thursday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek4Thursday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek4Thursday.Location = New System.Drawing.Point(380, 118)
        Me.chkWeek4Thursday.Name = "chkWeek4Thursday"
        Me.chkWeek4Thursday.Size = New System.Drawing.Size(71, 19)
        Me.chkWeek4Thursday.TabIndex = 35
        Me.chkWeek4Thursday.UseVisualStyleBackColor = False
        '
        'chkWeek5Thursday
        '
        Me.chkWeek5Thursday.AutoSize = True
        Me.chkWeek5Thursday.BackColor = System.Drawing.Color.Magenta
        Me.chkWeek5Thursday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek5Thursday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek5Thursday.Location = New System.Drawing.Point(380, 146)
        Me.chkWeek5Thursday.Name = "chkWeek5Thursday"
        Me.chkWeek5Thursday.Size = New System.Drawing.Size(71, 20)
        Me.chkWeek5Thursday.TabIndex = 36
        Me.chkWeek5Thursday.UseVisualStyleBackColor = False
        '
        'chkWeek1Friday
        '
        Me.chkWeek1Friday.AutoSize = True
        Me.chkWeek1Friday.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.chkWeek1Friday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek1Friday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek1Friday.Location = New System.Drawing.Point(460, 34)
        Me.chkWeek1Friday.Name = "chkWeek1Friday"
        Me.chkWeek1Friday.Size = New System.Drawing.Size(47, 19)
        Me.chkWeek1Friday.TabIndex = 37
        Me.chkWeek1Friday.UseVisualStyleBackColor = False
        '
        'chkWeek2Friday
        '
        Me.chkWeek2Friday.AutoSize = True
        Me.chkWeek2Friday.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.chkWeek2Friday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek2Friday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek2Friday.Location = New System.Drawing.Point(460, 62)
        Me.chkWeek2Friday.Name = "chkWeek2Friday"
        Me.chkWeek2Friday.Size = New System.Drawing.Size(47, 19)
        Me.chkWeek2Friday.TabIndex = 38
        Me.chkWeek2Friday.UseVisualStyleBackColor = False
        '
        'chkWeek3Friday
        '
        Me.chkWeek3Friday.AutoSize = True
        Me.chkWeek3Friday.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.chkWeek3Friday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek3Friday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek3Friday.Location = New System.Drawing.Point(460, 90)
        Me.chkWeek3Friday.Name = "chkWeek3Friday"
        Me.chkWeek3Friday.Size = New System.Drawing.Size(47, 19)
        Me.chkWeek3Friday.TabIndex = 39
        Me.chkWeek3Friday.UseVisualStyleBackColor = False
        '
        'chkWeek4Friday
        '
        Me.chkWeek4Friday.AutoSize = True
        Me.chkWeek4Friday.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.chkWeek4Friday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek4Friday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek4Friday.Location = New System.Drawing.Point(460, 118)
        Me.chkWeek4Friday.Name = "chkWeek4Friday"
        Me.chkWeek4Friday.Size = New System.Drawing.Size(47, 19)
        Me.chkWeek4Friday.TabIndex = 40
        Me.chkWeek4Friday.UseVisualStyleBackColor = False
        '
        'chkWeek5Friday
        '
        Me.chkWeek5Friday.AutoSize = True
        Me.chkWeek5Friday.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.chkWeek5Friday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek5Friday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek5Friday.Location = New System.Drawing.Point(460, 146)
        Me.chkWeek5Friday.Name = "chkWeek5Friday"
        Me.chkWeek5Friday.Size = New System.Drawing.Size(47, 20)
        Me.chkWeek5Friday.TabIndex = 41
        Me.chkWeek5Friday.UseVisualStyleBackColor = False
        '
        'chkWeek1Saturday
        '
        Me.chkWeek1Saturday.AutoSize = True
        Me.chkWeek1Saturday.BackColor = System.Drawing.Color.Gold
        Me.chkWeek1Saturday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek1Saturday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek1Saturday.Location = New System.Drawing.Point(516, 34)
        Me.chkWeek1Saturday.Name = "chkWeek1Saturday"
        Me.chkWeek1Saturday.Size = New System.Drawing.Size(69, 19)
        Me.chkWeek1Saturday.TabIndex = 42
        Me.chkWeek1Saturday.UseVisualStyleBackColor = False
        '
        'chkWeek2Saturday
        '
        Me.chkWeek2Saturday.AutoSize = True
        Me.chkWeek2Saturday.BackColor = System.Drawing.Color.Gold
        Me.chkWeek2Saturday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek2Saturday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek2Saturday.Location = New System.Drawing.Point(516, 62)
        Me.chkWeek2Saturday.Name = "chkWeek2Saturday"
        Me.chkWeek2Saturday.Size = New System.Drawing.Size(69, 19)
        Me.chkWeek2Saturday.TabIndex = 43
        Me.chkWeek2Saturday.UseVisualStyleBackColor = False
        '
        'chkWeek3Saturday
        '
        Me.chkWeek3Saturday.AutoSize = True
        Me.chkWeek3Saturday.BackColor = System.Drawing.Color.Gold
        Me.chkWeek3Saturday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek3Saturday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek3Saturday.Location = New System.Drawing.Point(516, 90)
        Me.chkWeek3Saturday.Name = "chkWeek3Saturday"
        Me.chkWeek3Saturday.Size = New System.Drawing.Size(69, 19)
        Me.chkWeek3Saturday.TabIndex = 44
        Me.chkWeek3Saturday.UseVisualStyleBackColor = False
        '
        'chkWeek4Saturday
        '
        Me.chkWeek4Saturday.AutoSize = True
        Me.chkWeek4Saturday.BackColor = System.Drawing.Color.Gold
        Me.chkWeek4Saturday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek4Saturday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek4Saturday.Location = New System.Drawing.Point(516, 118)
        Me.chkWeek4Saturday.Name = "chkWeek4Saturday"
        Me.chkWeek4Saturday.Size = New System.Drawing.Size(69, 19)
        Me.chkWeek4Saturday.TabIndex = 45
        Me.chkWeek4Saturday.UseVisualStyleBackColor = False
        '
        'chkWeek5Saturday
        '
        Me.chkWeek5Saturday.AutoSize = True
        Me.chkWeek5Saturday.BackColor = System.Drawing.Color.Gold
        Me.chkWeek5Saturday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek5Saturday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek5Saturday.Location = New System.Drawing.Point(516, 146)
        Me.chkWeek5Saturday.Name = "chkWeek5Saturday"
        Me.chkWeek5Saturday.Size = New System.Drawing.Size(69, 20)
        Me.chkWeek5Saturday.TabIndex = 46
        Me.chkWeek5Saturday.UseVisualStyleBackColor = False
        '
        'TextBoxDCS2
        '
        Me.TextBoxDCS2.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NumericTextBox
        Me.TextBoxDCS2.DecimalPlaces = 0
        Me.TextBoxDCS2.FocusBackColor = System.Drawing.Color.White
        Me.TextBoxDCS2.FocusForeColor = System.Drawing.Color.Black
        Me.TextBoxDCS2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TextBoxDCS2.ForeColor = System.Drawing.Color.Silver
        Me.TextBoxDCS2.InlineText = Nothing
        Me.TextBoxDCS2.IsNegativeAllowed = False
        Me.TextBoxDCS2.Location = New System.Drawing.Point(148, 20)
        Me.TextBoxDCS2.MaxLines = 0R
        Me.TextBoxDCS2.MaxValue = 0R
        Me.TextBoxDCS2.MinValue = 0R
        Me.TextBoxDCS2.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TextBoxDCS2.Name = "TextBoxDCS2"
        Me.TextBoxDCS2.ShowSearchButton = False
        Me.TextBoxDCS2.Size = New System.Drawing.Size(139, 30)
        Me.TextBoxDCS2.SuppressNavigation = False
        Me.TextBoxDCS2.TabIndex = 53
        Me.TextBoxDCS2.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.IndainMoney
        '
        'IBizERPDemo36DataSet1
        '
        Me.IBizERPDemo36DataSet1.DataSetName = "IBizERPDemo36DataSet"
        Me.IBizERPDemo36DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'frmOffers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(975, 650)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Controls.Add(Me.panelsearch)
        Me.Controls.Add(Me.PanelBoundaries)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOffers"
        Me.Text = "Offers"
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanelDCS4.ResumeLayout(False)
        Me.TabOffer.ResumeLayout(False)
        Me.CumilativeSchemes.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.tabItemSales.ResumeLayout(False)
        Me.SalesValue.ResumeLayout(False)
        Me.TableLayoutPanelDCS6.ResumeLayout(False)
        Me.TableLayoutPanelDCS6.PerformLayout()
        Me.ItemCateWise.ResumeLayout(False)
        Me.tblItemCategory.ResumeLayout(False)
        Me.ItemWise.ResumeLayout(False)
        Me.TableLayoutPanelDCS7.ResumeLayout(False)
        Me.TableLayoutPanelDCS7.PerformLayout()
        CType(Me.DGVItemWiseLaw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CategoryWise.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.DGVCategoryWiseLaw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS9.ResumeLayout(False)
        Me.TableLayoutPanelDCS9.PerformLayout()
        Me.TableLayoutPanelDCS10.ResumeLayout(False)
        Me.TableLayoutPanelDCS10.PerformLayout()
        Me.SingleBill.ResumeLayout(False)
        Me.tlpSearch.ResumeLayout(False)
        Me.tlpSearch.PerformLayout()
        Me.TableLayoutPanelDCS5.ResumeLayout(False)
        Me.TableLayoutPanelDCS5.PerformLayout()
        CType(Me.dvgData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS3.ResumeLayout(False)
        Me.TableLayoutPanelDCS3.PerformLayout()
        Me.GiftVoucher.ResumeLayout(False)
        Me.TableLayoutPanelDCS8.ResumeLayout(False)
        Me.TableLayoutPanelDCS8.PerformLayout()
        CType(Me.DGVGiftVoucher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS11.ResumeLayout(False)
        Me.TableLayoutPanelDCS11.PerformLayout()
        Me.Billwiseoffer.ResumeLayout(False)
        Me.TableLayoutPanelDCS12.ResumeLayout(False)
        Me.TableLayoutPanelDCS12.PerformLayout()
        Me.TableLayoutPanelDCS13.ResumeLayout(False)
        Me.TableLayoutPanelDCS13.PerformLayout()
        CType(Me.dgvbillwiseitem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS14.ResumeLayout(False)
        Me.TableLayoutPanelDCS14.PerformLayout()
        Me.panelsearch.ResumeLayout(False)
        Me.tlpitem.ResumeLayout(False)
        Me.tlpitem.PerformLayout()
        CType(Me.dgvSubMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBoundaries.ResumeLayout(False)
        Me.PanelBoundaries.PerformLayout()
        Me.TabBoundary.ResumeLayout(False)
        Me.TimeBoundaries.ResumeLayout(False)
        Me.TimeBoundaries.PerformLayout()
        Me.DayBoundaries.ResumeLayout(False)
        Me.Tlpdayboundary.ResumeLayout(False)
        Me.Tlpdayboundary.PerformLayout()
        CType(Me.IBizERPDemo36DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
