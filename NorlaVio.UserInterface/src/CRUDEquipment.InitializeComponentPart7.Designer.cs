namespace NorlaVio.UserInterface {
    public partial class CRUDEquipment : DevExpress.XtraEditors.XtraForm {
        private void InitializeComponentPart7() {
            xtabMetrics.Appearance.PageClient.Options.UseBackColor = true;
            xtabMetrics.Controls.Add(this.grpDimensions);
            xtabMetrics.Controls.Add(this.grpTargets);
            xtabMetrics.Name = "xtabMetrics";
            this.xtabMetrics.Size = new System.Drawing.Size(976, 327);
            this.xtabMetrics.Text = "Metrics";
            // 
            // grpDimensions
            // 
            this.grpDimensions.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(245)))), ((int)(((byte)(255)))), ((int)(((byte)(245)))));
            this.grpDimensions.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.grpDimensions.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.grpDimensions.Appearance.Options.UseBackColor = true;
            this.grpDimensions.AppearanceCaption.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.grpDimensions.AppearanceCaption.ForeColor = System.Drawing.Color.Black;
            this.grpDimensions.AppearanceCaption.Options.UseBackColor = true;
            this.grpDimensions.AppearanceCaption.Options.UseForeColor = true;
            this.grpDimensions.Controls.Add(this.spinMaxLength);
            this.grpDimensions.Controls.Add(this.spinMinLength);
            this.grpDimensions.Controls.Add(this.spinMaxWidth);
            this.grpDimensions.Controls.Add(this.spinMinWidth);
            this.grpDimensions.Controls.Add(this.spinMaxHeight);
            this.grpDimensions.Controls.Add(this.spinMinHeight);
            this.grpDimensions.Controls.Add(this.spinTare);
            this.grpDimensions.Controls.Add(this.label45);
            this.grpDimensions.Controls.Add(this.label47);
            this.grpDimensions.Controls.Add(this.label42);
            this.grpDimensions.Controls.Add(this.label24);
            this.grpDimensions.Controls.Add(this.label29);
            this.grpDimensions.Controls.Add(this.label30);
            this.grpDimensions.Controls.Add(this.label40);
            this.grpDimensions.Controls.Add(this.spinGross);
            this.grpDimensions.Controls.Add(this.label41);
            this.grpDimensions.Location = new System.Drawing.Point(12, 23);
            this.grpDimensions.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.grpDimensions.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpDimensions.Name = "grpDimensions";
            this.grpDimensions.Size = new System.Drawing.Size(231, 245);
            this.grpDimensions.TabIndex = 0;
            this.grpDimensions.Text = "Dimensions";
            // 
            // spinMaxLength
            // 
            this.spinMaxLength.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinMaxLength.Location = new System.Drawing.Point(136, 207);
            this.spinMaxLength.Name = "spinMaxLength";
            this.spinMaxLength.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.spinMaxLength.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinMaxLength.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinMaxLength.Properties.ReadOnly = true;
            this.spinMaxLength.Size = new System.Drawing.Size(84, 20);
            this.spinMaxLength.TabIndex = 7;
            // 
            // spinMinLength
            // 
            this.spinMinLength.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinMinLength.Location = new System.Drawing.Point(136, 180);
            this.spinMinLength.Name = "spinMinLength";
            this.spinMinLength.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.spinMinLength.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinMinLength.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinMinLength.Properties.ReadOnly = true;
            this.spinMinLength.Size = new System.Drawing.Size(84, 20);
            this.spinMinLength.TabIndex = 6;
            // 
            // spinMaxWidth
            // 
            this.spinMaxWidth.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinMaxWidth.Location = new System.Drawing.Point(136, 154);
            this.spinMaxWidth.Name = "spinMaxWidth";
            this.spinMaxWidth.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.spinMaxWidth.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinMaxWidth.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinMaxWidth.Properties.ReadOnly = true;
            this.spinMaxWidth.Size = new System.Drawing.Size(84, 20);
            this.spinMaxWidth.TabIndex = 5;
            // 
            // spinMinWidth
            // 
            this.spinMinWidth.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinMinWidth.Location = new System.Drawing.Point(136, 128);
            this.spinMinWidth.Name = "spinMinWidth";
            this.spinMinWidth.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.spinMinWidth.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinMinWidth.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinMinWidth.Properties.ReadOnly = true;
            this.spinMinWidth.Size = new System.Drawing.Size(84, 20);
            this.spinMinWidth.TabIndex = 4;
            // 
            // spinMaxHeight
            // 
            this.spinMaxHeight.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinMaxHeight.Location = new System.Drawing.Point(136, 102);
            this.spinMaxHeight.Name = "spinMaxHeight";
            this.spinMaxHeight.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.spinMaxHeight.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinMaxHeight.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinMaxHeight.Properties.ReadOnly = true;
            this.spinMaxHeight.Size = new System.Drawing.Size(84, 20);
            this.spinMaxHeight.TabIndex = 3;
            // 
            // spinMinHeight
            // 
            this.spinMinHeight.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinMinHeight.Location = new System.Drawing.Point(136, 76);
            this.spinMinHeight.Name = "spinMinHeight";
            this.spinMinHeight.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.spinMinHeight.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinMinHeight.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinMinHeight.Properties.ReadOnly = true;
            this.spinMinHeight.Size = new System.Drawing.Size(84, 20);
            this.spinMinHeight.TabIndex = 2;
            // 
            // spinTare
            // 
            this.spinTare.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinTare.Location = new System.Drawing.Point(136, 50);
            this.spinTare.Name = "spinTare";
            this.spinTare.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.spinTare.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinTare.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinTare.Properties.ReadOnly = true;
            this.spinTare.Size = new System.Drawing.Size(84, 20);
            this.spinTare.TabIndex = 1;
            // 
            // label45
            // 
            this.label45.AutoSize = true;
            this.label45.BackColor = System.Drawing.Color.Transparent;
            this.label45.Location = new System.Drawing.Point(25, 182);
            this.label45.Name = "label45";
            this.label45.Size = new System.Drawing.Size(90, 13);
            this.label45.TabIndex = 19;
            this.label45.Text = "Minimum Length: ";
            this.label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label47
            // 
            this.label47.AutoSize = true;
            this.label47.BackColor = System.Drawing.Color.Transparent;
            this.label47.Location = new System.Drawing.Point(21, 210);
            this.label47.Name = "label47";
            this.label47.Size = new System.Drawing.Size(94, 13);
            this.label47.TabIndex = 19;
            this.label47.Text = "Maximum Length: ";
            this.label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label42
            // 
            this.label42.AutoSize = true;
            this.label42.BackColor = System.Drawing.Color.Transparent;
            this.label42.Location = new System.Drawing.Point(26, 157);
            this.label42.Name = "label42";
            this.label42.Size = new System.Drawing.Size(89, 13);
            this.label42.TabIndex = 19;
            this.label42.Text = "Maximum Width: ";
            this.label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label24
            // 
            this.label24.AutoSize = true;
            this.label24.BackColor = System.Drawing.Color.Transparent;
            this.label24.Location = new System.Drawing.Point(30, 131);
            this.label24.Name = "label24";
            this.label24.Size = new System.Drawing.Size(85, 13);
            this.label24.TabIndex = 19;
            this.label24.Text = "Minimum Width: ";
            this.label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label29
            // 
            this.label29.AutoSize = true;
            this.label29.BackColor = System.Drawing.Color.Transparent;
            this.label29.Location = new System.Drawing.Point(23, 105);
            this.label29.Name = "label29";
            this.label29.Size = new System.Drawing.Size(92, 13);
            this.label29.TabIndex = 19;
            this.label29.Text = "Maximum Height: ";
            this.label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label30
            // 
            this.label30.AutoSize = true;
            this.label30.BackColor = System.Drawing.Color.Transparent;
            this.label30.Location = new System.Drawing.Point(27, 79);
            this.label30.Name = "label30";
            this.label30.Size = new System.Drawing.Size(88, 13);
            this.label30.TabIndex = 19;
            this.label30.Text = "Minimum Height: ";
            this.label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label40
            // 
            this.label40.AutoSize = true;
            this.label40.BackColor = System.Drawing.Color.Transparent;
            this.label40.Location = new System.Drawing.Point(34, 53);
            this.label40.Name = "label40";
            this.label40.Size = new System.Drawing.Size(81, 13);
            this.label40.TabIndex = 19;
            this.label40.Text = "Weight (Tare): ";
            this.label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // spinGross
            // 
            this.spinGross.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinGross.Location = new System.Drawing.Point(136, 24);
            this.spinGross.Name = "spinGross";
            this.spinGross.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.spinGross.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinGross.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinGross.Properties.ReadOnly = true;
            this.spinGross.Size = new System.Drawing.Size(84, 20);
            this.spinGross.TabIndex = 0;
            // 
            // label41
            // 
            this.label41.AutoSize = true;
            this.label41.BackColor = System.Drawing.Color.Transparent;
            this.label41.Location = new System.Drawing.Point(29, 26);
            this.label41.Name = "label41";
            this.label41.Size = new System.Drawing.Size(86, 13);
            this.label41.TabIndex = 19;
            this.label41.Text = "Weight (Gross): ";
            this.label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // grpTargets
            // 
            this.grpTargets.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(245)))), ((int)(((byte)(255)))), ((int)(((byte)(245)))));
            this.grpTargets.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.grpTargets.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.grpTargets.Appearance.Options.UseBackColor = true;
            this.grpTargets.AppearanceCaption.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.grpTargets.AppearanceCaption.ForeColor = System.Drawing.Color.Black;
            this.grpTargets.AppearanceCaption.Options.UseBackColor = true;
            this.grpTargets.AppearanceCaption.Options.UseForeColor = true;
            this.grpTargets.Controls.Add(this.spinYearHourTarget);
            this.grpTargets.Controls.Add(this.spinYearProdTarget);
            this.grpTargets.Controls.Add(this.spinShiftHourTarget);
            this.grpTargets.Controls.Add(this.spinShiftProdTarget);
            this.grpTargets.Controls.Add(this.label21);
            this.grpTargets.Controls.Add(this.label16);
            this.grpTargets.Controls.Add(this.label14);
            this.grpTargets.Controls.Add(this.label13);
            this.grpTargets.Controls.Add(this.spinCapacity);
            this.grpTargets.Controls.Add(this.label8);
            this.grpTargets.Location = new System.Drawing.Point(266, 23);
            this.grpTargets.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.grpTargets.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpTargets.Name = "grpTargets";
            this.grpTargets.Size = new System.Drawing.Size(231, 158);
            this.grpTargets.TabIndex = 1;
            this.grpTargets.Text = "Targets";
            // 
            // spinYearHourTarget
            // 
            this.spinYearHourTarget.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinYearHourTarget.Location = new System.Drawing.Point(136, 128);
            this.spinYearHourTarget.Name = "spinYearHourTarget";
            this.spinYearHourTarget.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.spinYearHourTarget.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinYearHourTarget.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinYearHourTarget.Properties.IsFloatValue = false;
            this.spinYearHourTarget.Properties.Mask.EditMask = "N00";
            this.spinYearHourTarget.Properties.ReadOnly = true;
            this.spinYearHourTarget.Size = new System.Drawing.Size(84, 20);
            this.spinYearHourTarget.TabIndex = 4;
            // 
            // spinYearProdTarget
            // 
            this.spinYearProdTarget.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinYearProdTarget.Location = new System.Drawing.Point(136, 102);
            this.spinYearProdTarget.Name = "spinYearProdTarget";
            this.spinYearProdTarget.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.spinYearProdTarget.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinYearProdTarget.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinYearProdTarget.Properties.IsFloatValue = false;
            this.spinYearProdTarget.Properties.Mask.EditMask = "N00";
            this.spinYearProdTarget.Properties.ReadOnly = true;
            this.spinYearProdTarget.Size = new System.Drawing.Size(84, 20);
            this.spinYearProdTarget.TabIndex = 3;
            // 
            // spinShiftHourTarget
            // 
            this.spinShiftHourTarget.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinShiftHourTarget.Location = new System.Drawing.Point(136, 76);
            this.spinShiftHourTarget.Name = "spinShiftHourTarget";
            this.spinShiftHourTarget.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.spinShiftHourTarget.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinShiftHourTarget.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinShiftHourTarget.Properties.IsFloatValue = false;
            this.spinShiftHourTarget.Properties.Mask.EditMask = "N00";
            this.spinShiftHourTarget.Properties.ReadOnly = true;
            this.spinShiftHourTarget.Size = new System.Drawing.Size(84, 20);
            this.spinShiftHourTarget.TabIndex = 2;
            // 
            // spinShiftProdTarget
            // 
            this.spinShiftProdTarget.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinShiftProdTarget.Location = new System.Drawing.Point(136, 50);
            this.spinShiftProdTarget.Name = "spinShiftProdTarget";
            this.spinShiftProdTarget.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.spinShiftProdTarget.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinShiftProdTarget.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinShiftProdTarget.Properties.IsFloatValue = false;
            this.spinShiftProdTarget.Properties.Mask.EditMask = "N00";
            this.spinShiftProdTarget.Properties.ReadOnly = true;
            this.spinShiftProdTarget.Size = new System.Drawing.Size(84, 20);
            this.spinShiftProdTarget.TabIndex = 1;
            // 
            // label21
            // 
            this.label21.AutoSize = true;
            this.label21.BackColor = System.Drawing.Color.Transparent;
            this.label21.Location = new System.Drawing.Point(36, 132);
            this.label21.Name = "label21";
            this.label21.Size = new System.Drawing.Size(97, 13);
            this.label21.TabIndex = 19;
            this.label21.Text = "Year Hour Target: ";
            this.label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label16
            // 
            this.label16.AutoSize = true;
            this.label16.BackColor = System.Drawing.Color.Transparent;
            this.label16.Location = new System.Drawing.Point(8, 106);
            this.label16.Name = "label16";
            this.label16.Size = new System.Drawing.Size(125, 13);
            this.label16.TabIndex = 19;
            this.label16.Text = "Year Production Target: ";
            this.label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label14
            // 
            this.label14.AutoSize = true;
            this.label14.BackColor = System.Drawing.Color.Transparent;
            this.label14.Location = new System.Drawing.Point(36, 80);
            this.label14.Name = "label14";
            this.label14.Size = new System.Drawing.Size(97, 13);
            this.label14.TabIndex = 19;
            this.label14.Text = "Shift Hour Target: ";
            this.label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label13
            // 
            this.label13.AutoSize = true;
            this.label13.BackColor = System.Drawing.Color.Transparent;
            this.label13.Location = new System.Drawing.Point(8, 54);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(125, 13);
            this.label13.TabIndex = 19;
            this.label13.Text = "Shift Production Target: ";
            this.label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // spinCapacity
            // 
            this.spinCapacity.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinCapacity.Location = new System.Drawing.Point(136, 24);
            this.spinCapacity.Name = "spinCapacity";
            this.spinCapacity.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.spinCapacity.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinCapacity.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinCapacity.Properties.IsFloatValue = false;
            this.spinCapacity.Properties.Mask.EditMask = "N00";
            this.spinCapacity.Properties.ReadOnly = true;
            this.spinCapacity.Size = new System.Drawing.Size(84, 20);
            this.spinCapacity.TabIndex = 0;
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.BackColor = System.Drawing.Color.Transparent;
            this.label8.Location = new System.Drawing.Point(77, 28);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(56, 13);
            this.label8.TabIndex = 19;
            this.label8.Text = "Capacity: ";
            this.label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // xtabNotes
            // 
            this.xtabNotes.Controls.Add(this.splitContainer);
            this.xtabNotes.Name = "xtabNotes";
            this.xtabNotes.Size = new System.Drawing.Size(976, 327);
            this.xtabNotes.Text = "Notes";
            // 
            // splitContainer
            // 
            this.splitContainer.Dock = System.Windows.Forms.DockStyle.Fill;
            this.splitContainer.Location = new System.Drawing.Point(0, 0);
            this.splitContainer.Name = "splitContainer";
            // 
            // splitContainer.Panel1
            // 
            this.splitContainer.Panel1.Controls.Add(this.memoNotes);
            this.splitContainer.Panel1.Text = "Panel1";
            // 
            // splitContainer.Panel2
            // 
            this.splitContainer.Panel2.Controls.Add(this.memoComments);
            this.splitContainer.Panel2.Text = "Panel2";
            this.splitContainer.ShowCaption = true;
            this.splitContainer.Size = new System.Drawing.Size(976, 327);
            this.splitContainer.SplitterPosition = 545;
            this.splitContainer.TabIndex = 20;
            this.splitContainer.Text = "Notes";
            // 
            // memoNotes
            // 
            this.memoNotes.Dock = System.Windows.Forms.DockStyle.Fill;
            this.memoNotes.EditValue = "";
            this.memoNotes.Location = new System.Drawing.Point(0, 0);
            this.memoNotes.Name = "memoNotes";
            this.memoNotes.Properties.Appearance.BackColor = System.Drawing.Color.White;
            this.memoNotes.Properties.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.memoNotes.Properties.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.memoNotes.Properties.Appearance.Options.UseBackColor = true;
            this.memoNotes.Size = new System.Drawing.Size(545, 327);
            this.memoNotes.TabIndex = 21;
            this.memoNotes.ToolTip = "Notes and History";
            this.memoNotes.UseOptimizedRendering = true;
            // 
            // memoComments
            // 
            this.memoComments.Dock = System.Windows.Forms.DockStyle.Fill;
            this.memoComments.EditValue = "";
            this.memoComments.Location = new System.Drawing.Point(0, 0);
            this.memoComments.Name = "memoComments";
            this.memoComments.Properties.Appearance.BackColor = System.Drawing.Color.LightSalmon;
            this.memoComments.Properties.Appearance.Options.UseBackColor = true;
            this.memoComments.Size = new System.Drawing.Size(419, 327);
            this.memoComments.TabIndex = 23;
            this.memoComments.ToolTip = "Notes to be added to the next job for this item of equipment";
            this.memoComments.UseOptimizedRendering = true;
            // 
            // xtabJobs
            // 
            this.xtabJobs.Controls.Add(this.xdgJobs);
            this.xtabJobs.Name = "xtabJobs";
            this.xtabJobs.Size = new System.Drawing.Size(976, 327);
            this.xtabJobs.Text = "Jobs";
            // 
            // xdgJobs
            // 
            this.xdgJobs.DataSource = this.bsJobs;
            this.xdgJobs.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgJobs.Location = new System.Drawing.Point(0, 0);
            this.xdgJobs.MainView = this.gvwJobs;
            this.xdgJobs.MenuManager = this.barManager;
            this.xdgJobs.Name = "xdgJobs";
            this.xdgJobs.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupDepts,
            this.lupOperators,
            this.lupEmployer,
            this.lupCrews,
            this.lupShift,
            this.lupTypes,
            this.lupJobTypes,
            this.JobStatusLUP,
            this.CustomerLUP,
            this.EmployeeLUP});
            this.xdgJobs.Size = new System.Drawing.Size(976, 327);
            this.xdgJobs.TabIndex = 0;
            this.xdgJobs.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwJobs});
            // 
            // gvwJobs
            // 
            this.gvwJobs.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwJobs.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(208)))), ((int)(((byte)(159)))));
            this.gvwJobs.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwJobs.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray;
            this.gvwJobs.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwJobs.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwJobs.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwJobs.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(208)))), ((int)(((byte)(159)))));
            this.gvwJobs.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(187)))), ((int)(((byte)(220)))), ((int)(((byte)(184)))));
            this.gvwJobs.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(208)))), ((int)(((byte)(159)))));
            this.gvwJobs.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Blue;
            this.gvwJobs.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwJobs.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwJobs.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwJobs.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(250)))), ((int)(((byte)(160)))));
            this.gvwJobs.Appearance.Empty.Options.UseBackColor = true;
            this.gvwJobs.Appearance.EvenRow.BackColor = System.Drawing.Color.Khaki;
            this.gvwJobs.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
            this.gvwJobs.Appearance.EvenRow.Font = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Bold);
            this.gvwJobs.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwJobs.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwJobs.Appearance.EvenRow.Options.UseFont = true;
            this.gvwJobs.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwJobs.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwJobs.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(106)))), ((int)(((byte)(199)))), ((int)(((byte)(147)))));
            this.gvwJobs.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwJobs.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwJobs.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwJobs.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwJobs.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwJobs.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(16)))), ((int)(((byte)(109)))), ((int)(((byte)(57)))));
            this.gvwJobs.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwJobs.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwJobs.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwJobs.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwJobs.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwJobs.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(32)))), ((int)(((byte)(135)))), ((int)(((byte)(100)))));
            this.gvwJobs.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwJobs.Appearance.FocusedRow.BackColor = System.Drawing.Color.SeaGreen;
            this.gvwJobs.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(146)))), ((int)(((byte)(239)))), ((int)(((byte)(187)))));
            this.gvwJobs.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwJobs.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwJobs.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwJobs.Appearance.FooterPanel.BackColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwJobs.Appearance.FooterPanel.BorderColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwJobs.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwJobs.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwJobs.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwJobs.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(112)))), ((int)(((byte)(215)))), ((int)(((byte)(180)))));
            this.gvwJobs.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(112)))), ((int)(((byte)(215)))), ((int)(((byte)(180)))));
            this.gvwJobs.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwJobs.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwJobs.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwJobs.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(153)))), ((int)(((byte)(198)))), ((int)(((byte)(149)))));
            this.gvwJobs.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(153)))), ((int)(((byte)(198)))), ((int)(((byte)(149)))));
            this.gvwJobs.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwJobs.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwJobs.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwJobs.Appearance.GroupPanel.BackColor = System.Drawing.Color.SeaGreen;
            this.gvwJobs.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            this.gvwJobs.Appearance.GroupPanel.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.gvwJobs.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwJobs.Appearance.GroupPanel.Options.UseFont = true;
            this.gvwJobs.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwJobs.Appearance.GroupRow.BackColor = System.Drawing.Color.MediumAquamarine;
            this.gvwJobs.Appearance.GroupRow.Font = new System.Drawing.Font("Times New Roman", 9F);
            this.gvwJobs.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwJobs.Appearance.GroupRow.Options.UseFont = true;
            this.gvwJobs.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwJobs.Appearance.HeaderPanel.BackColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwJobs.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwJobs.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwJobs.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwJobs.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwJobs.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwJobs.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwJobs.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
            this.gvwJobs.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
            this.gvwJobs.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwJobs.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwJobs.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwJobs.Appearance.HorzLine.BackColor = System.Drawing.Color.Gray;
            this.gvwJobs.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwJobs.Appearance.OddRow.BackColor = System.Drawing.Color.Wheat;
            this.gvwJobs.Appearance.OddRow.BackColor2 = System.Drawing.Color.White;
            this.gvwJobs.Appearance.OddRow.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Italic);
            this.gvwJobs.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
            this.gvwJobs.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwJobs.Appearance.OddRow.Options.UseFont = true;
            this.gvwJobs.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwJobs.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(200)))));
            this.gvwJobs.Appearance.Preview.BackColor2 = System.Drawing.Color.White;
            this.gvwJobs.Appearance.Preview.ForeColor = System.Drawing.Color.DarkGreen;
            this.gvwJobs.Appearance.Preview.Options.UseBackColor = true;
            this.gvwJobs.Appearance.Preview.Options.UseForeColor = true;
            this.gvwJobs.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvwJobs.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.Row.Options.UseBackColor = true;
            this.gvwJobs.Appearance.Row.Options.UseForeColor = true;
            this.gvwJobs.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvwJobs.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(250)))), ((int)(((byte)(160)))));
            this.gvwJobs.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwJobs.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(56)))), ((int)(((byte)(149)))), ((int)(((byte)(97)))));
            this.gvwJobs.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvwJobs.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwJobs.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwJobs.Appearance.VertLine.BackColor = System.Drawing.Color.Gray;
            this.gvwJobs.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwJobs.ColumnPanelRowHeight = 35;
            this.gvwJobs.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID1,
            this.colJobNum2,
            this.colCustomerID1,
            this.colDescrip2,
            this.colJobType,
            this.colJobStatus2,
            this.colResponse,
            this.colSiteAddress,
            this.colJobIn2,
            this.colTakenBy,
            this.colAllocatedTo,
            this.colRequestedBy,
            this.colJobDate,
            this.colJobDue});
            this.gvwJobs.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwJobs.GridControl = this.xdgJobs;
            this.gvwJobs.GroupFormat = "[#image]{1} {2}";
            this.gvwJobs.GroupSummary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ID", null, "")});
            this.gvwJobs.Name = "gvwJobs";
            this.gvwJobs.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwJobs.OptionsBehavior.Editable = false;
            this.gvwJobs.OptionsView.ColumnAutoWidth = false;
            this.gvwJobs.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwJobs.OptionsView.EnableAppearanceOddRow = true;
            this.gvwJobs.OptionsView.ShowFooter = true;
            this.gvwJobs.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colJobNum2, DevExpress.Data.ColumnSortOrder.Descending)});
            this.gvwJobs.DoubleClick += new System.EventHandler(this.gvwJobs_DoubleClick);
            // 
            // colID1
            // 
            this.colID1.FieldName = "ID";
            this.colID1.Name = "colID1";
            // 
            // colJobNum2
            // 
            this.colJobNum2.Caption = "Job #";
            this.colJobNum2.FieldName = "JobNum";
            this.colJobNum2.Name = "colJobNum2";
            this.colJobNum2.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "JobNum", "{0}")});
            this.colJobNum2.Visible = true;
            this.colJobNum2.VisibleIndex = 3;
            this.colJobNum2.Width = 72;
            // 
            // colCustomerID1
            // 
            this.colCustomerID1.Caption = "Customer";
            this.colCustomerID1.ColumnEdit = this.CustomerLUP;
            this.colCustomerID1.FieldName = "CustomerID";
            this.colCustomerID1.Name = "colCustomerID1";
            this.colCustomerID1.Width = 130;
            // 
            // CustomerLUP
            // 
            this.CustomerLUP.AutoHeight = false;
            this.CustomerLUP.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.CustomerLUP.DataSource = this.bsCustomers;
            this.CustomerLUP.DisplayMember = "MainName";
            this.CustomerLUP.DropDownRows = 20;
            this.CustomerLUP.Name = "CustomerLUP";
            this.CustomerLUP.NullText = "";
            this.CustomerLUP.ValueMember = "ID";
            // 
            // colDescrip2
            // 
            this.colDescrip2.Caption = "Description";
            this.colDescrip2.FieldName = "Descrip";
            this.colDescrip2.Name = "colDescrip2";
            this.colDescrip2.Visible = true;
            this.colDescrip2.VisibleIndex = 4;
            this.colDescrip2.Width = 298;
            // 
            // colJobType
            // 
            this.colJobType.ColumnEdit = this.lupJobTypes;
            this.colJobType.FieldName = "JobType";
            this.colJobType.Name = "colJobType";
            this.colJobType.Visible = true;
            this.colJobType.VisibleIndex = 5;
            // 
            // lupJobTypes
            // 
            this.lupJobTypes.AutoHeight = false;
            this.lupJobTypes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupJobTypes.DataSource = this.bsJobTypes;
            this.lupJobTypes.DisplayMember = "Description";
            this.lupJobTypes.Name = "lupJobTypes";
            this.lupJobTypes.NullText = "";
            this.lupJobTypes.ValueMember = "ID";
            // 
            // colJobStatus2
            // 
            this.colJobStatus2.ColumnEdit = this.JobStatusLUP;
            this.colJobStatus2.FieldName = "JobStatus";
            this.colJobStatus2.Name = "colJobStatus2";
            this.colJobStatus2.Visible = true;
            this.colJobStatus2.VisibleIndex = 6;
            this.colJobStatus2.Width = 78;
            // 
            // JobStatusLUP
            // 
            this.JobStatusLUP.AutoHeight = false;
            this.JobStatusLUP.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.JobStatusLUP.DataSource = this.bsJobStatus;
            this.JobStatusLUP.DisplayMember = "JobStatus";
            this.JobStatusLUP.DropDownRows = 15;
            this.JobStatusLUP.Name = "JobStatusLUP";
            this.JobStatusLUP.NullText = "";
            this.JobStatusLUP.ValueMember = "ID";
            // 
            // colResponse
            // 
            this.colResponse.FieldName = "Response";
            this.colResponse.Name = "colResponse";
            // 
            // colSiteAddress
            // 
            this.colSiteAddress.FieldName = "SiteAddress";
            this.colSiteAddress.Name = "colSiteAddress";
            this.colSiteAddress.Visible = true;
            this.colSiteAddress.VisibleIndex = 7;
            this.colSiteAddress.Width = 112;
            // 
            // colJobIn2
            // 
            this.colJobIn2.FieldName = "JobIn";
            this.colJobIn2.Name = "colJobIn2";
            this.colJobIn2.Visible = true;
            this.colJobIn2.VisibleIndex = 0;
            // 
            // colTakenBy
            // 
            this.colTakenBy.ColumnEdit = this.EmployeeLUP;
            this.colTakenBy.FieldName = "TakenBy";
            this.colTakenBy.Name = "colTakenBy";
            this.colTakenBy.Visible = true;
            this.colTakenBy.VisibleIndex = 9;
            // 
            // EmployeeLUP
            // 
            this.EmployeeLUP.AutoHeight = false;
            this.EmployeeLUP.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.EmployeeLUP.DataSource = this.bsEmployees;
            this.EmployeeLUP.DisplayMember = "AKA";
            this.EmployeeLUP.DropDownRows = 20;
            this.EmployeeLUP.Name = "EmployeeLUP";
            this.EmployeeLUP.NullText = "";
            this.EmployeeLUP.ValueMember = "ID";
            // 
            // colAllocatedTo
            // 
            this.colAllocatedTo.ColumnEdit = this.EmployeeLUP;
            this.colAllocatedTo.FieldName = "AllocatedTo";
            this.colAllocatedTo.Name = "colAllocatedTo";
            this.colAllocatedTo.Visible = true;
            this.colAllocatedTo.VisibleIndex = 8;
            // 
            // colRequestedBy
            // 
            this.colRequestedBy.Caption = "Requested By";
            this.colRequestedBy.ColumnEdit = this.EmployeeLUP;
            this.colRequestedBy.FieldName = "RequestedBy";
            this.colRequestedBy.Name = "colRequestedBy";
            this.colRequestedBy.Visible = true;
            this.colRequestedBy.VisibleIndex = 10;
            // 
            // colJobDate
            // 
            this.colJobDate.Caption = "Repaired";
            this.colJobDate.FieldName = "Repaired";
            this.colJobDate.Name = "colJobDate";
            this.colJobDate.Visible = true;
            this.colJobDate.VisibleIndex = 2;
            // 
            // colJobDue
            // 
            this.colJobDue.Caption = "Job Due";
            this.colJobDue.FieldName = "DueDate";
            this.colJobDue.Name = "colJobDue";
            this.colJobDue.Visible = true;
            this.colJobDue.VisibleIndex = 1;
            // 
            // lupDepts
            // 
            this.lupDepts.AutoHeight = false;
            this.lupDepts.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDepts.DataSource = this.bsDepartments;
            this.lupDepts.DisplayMember = "Name";
            this.lupDepts.Name = "lupDepts";
            this.lupDepts.NullText = "";
            this.lupDepts.ValueMember = "ID";
            // 
            // lupOperators
            // 
            this.lupOperators.AutoHeight = false;
            this.lupOperators.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupOperators.DataSource = this.bsEmployees;
            this.lupOperators.DisplayMember = "AKA";
            this.lupOperators.DropDownRows = 20;
            this.lupOperators.Name = "lupOperators";
            this.lupOperators.NullText = "";
            this.lupOperators.ValueMember = "ID";
            // 
            // lupEmployer
            // 
            this.lupEmployer.AutoHeight = false;
            this.lupEmployer.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEmployer.DataSource = this.bsCustomers;
            this.lupEmployer.DisplayMember = "MainName";
            this.lupEmployer.Name = "lupEmployer";
            this.lupEmployer.NullText = "";
            this.lupEmployer.ValueMember = "ID";
            // 
            // lupCrews
            // 
            this.lupCrews.AutoHeight = false;
            this.lupCrews.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCrews.DisplayMember = "Name";
            this.lupCrews.Name = "lupCrews";
            this.lupCrews.NullText = "";
            this.lupCrews.ValueMember = "ID";
            // 
            // lupShift
            // 
            this.lupShift.AutoHeight = false;
        }
    }
}
