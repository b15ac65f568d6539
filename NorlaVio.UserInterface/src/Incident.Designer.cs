namespace NorlaVio.UserInterface
{
    partial class Incident
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Incident));
            this.picInjury = new DevExpress.XtraEditors.PictureEdit();
            this.chkNucal = new DevExpress.XtraEditors.CheckEdit();
            this.chkScapular = new DevExpress.XtraEditors.CheckEdit();
            this.chkInterscapular = new DevExpress.XtraEditors.CheckEdit();
            this.chkVertebral = new DevExpress.XtraEditors.CheckEdit();
            this.chkLumbar = new DevExpress.XtraEditors.CheckEdit();
            this.chkGluteal = new DevExpress.XtraEditors.CheckEdit();
            this.chkSacral = new DevExpress.XtraEditors.CheckEdit();
            this.chkPerineal = new DevExpress.XtraEditors.CheckEdit();
            this.chkDorsumHand = new DevExpress.XtraEditors.CheckEdit();
            this.chkPopliteal = new DevExpress.XtraEditors.CheckEdit();
            this.chkCalcaneal = new DevExpress.XtraEditors.CheckEdit();
            this.chkTarsalRear = new DevExpress.XtraEditors.CheckEdit();
            this.chkCruralRear = new DevExpress.XtraEditors.CheckEdit();
            this.chkFemoralRear = new DevExpress.XtraEditors.CheckEdit();
            this.chkCarpalRear = new DevExpress.XtraEditors.CheckEdit();
            this.chkCoxalRear = new DevExpress.XtraEditors.CheckEdit();
            this.chkCoxalFront = new DevExpress.XtraEditors.CheckEdit();
            this.chkCarpalFront = new DevExpress.XtraEditors.CheckEdit();
            this.chkFemoralFront = new DevExpress.XtraEditors.CheckEdit();
            this.chkTarsalFront = new DevExpress.XtraEditors.CheckEdit();
            this.chkCruralFront = new DevExpress.XtraEditors.CheckEdit();
            this.chkAntibrachialRear = new DevExpress.XtraEditors.CheckEdit();
            this.chkAntibrachialFront = new DevExpress.XtraEditors.CheckEdit();
            this.chkCubitalFront = new DevExpress.XtraEditors.CheckEdit();
            this.chkThoracicFront = new DevExpress.XtraEditors.CheckEdit();
            this.chkBrachialFront = new DevExpress.XtraEditors.CheckEdit();
            this.chkAcromialFront = new DevExpress.XtraEditors.CheckEdit();
            this.chkCervicalFront = new DevExpress.XtraEditors.CheckEdit();
            this.chkCranialFront = new DevExpress.XtraEditors.CheckEdit();
            this.chkAcromialRear = new DevExpress.XtraEditors.CheckEdit();
            this.chkCubitalRear = new DevExpress.XtraEditors.CheckEdit();
            this.chkFacial = new DevExpress.XtraEditors.CheckEdit();
            this.chkThoracicRear = new DevExpress.XtraEditors.CheckEdit();
            this.chkBrachialRear = new DevExpress.XtraEditors.CheckEdit();
            this.chkCervicalRear = new DevExpress.XtraEditors.CheckEdit();
            this.chkCranialRear = new DevExpress.XtraEditors.CheckEdit();
            this.chkPectoral = new DevExpress.XtraEditors.CheckEdit();
            this.chkSternum = new DevExpress.XtraEditors.CheckEdit();
            this.chkAbdominal = new DevExpress.XtraEditors.CheckEdit();
            this.chkUmbilical = new DevExpress.XtraEditors.CheckEdit();
            this.chkInguinal = new DevExpress.XtraEditors.CheckEdit();
            this.chkPalmar = new DevExpress.XtraEditors.CheckEdit();
            this.chkPubic = new DevExpress.XtraEditors.CheckEdit();
            this.chkPatella = new DevExpress.XtraEditors.CheckEdit();
            this.chkDorsum = new DevExpress.XtraEditors.CheckEdit();
            ((System.ComponentModel.ISupportInitialize)(this.picInjury.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkNucal.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkScapular.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkInterscapular.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkVertebral.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkLumbar.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkGluteal.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkSacral.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkPerineal.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkDorsumHand.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkPopliteal.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCalcaneal.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTarsalRear.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCruralRear.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkFemoralRear.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCarpalRear.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCoxalRear.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCoxalFront.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCarpalFront.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkFemoralFront.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTarsalFront.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCruralFront.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAntibrachialRear.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAntibrachialFront.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCubitalFront.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkThoracicFront.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkBrachialFront.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAcromialFront.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCervicalFront.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCranialFront.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAcromialRear.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCubitalRear.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkFacial.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkThoracicRear.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkBrachialRear.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCervicalRear.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCranialRear.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkPectoral.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkSternum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAbdominal.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkUmbilical.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkInguinal.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkPalmar.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkPubic.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkPatella.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkDorsum.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // picInjury
            // 
            this.picInjury.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.picInjury.EditValue = resources.GetObject("picInjury.EditValue");
            this.picInjury.Location = new System.Drawing.Point(3, 3);
            this.picInjury.Name = "picInjury";
            this.picInjury.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch;
            this.picInjury.Size = new System.Drawing.Size(554, 484);
            this.picInjury.TabIndex = 0;
            // 
            // chkNucal
            // 
            this.chkNucal.Location = new System.Drawing.Point(490, 46);
            this.chkNucal.Name = "chkNucal";
            this.chkNucal.Properties.Caption = "";
            this.chkNucal.Size = new System.Drawing.Size(18, 17);
            this.chkNucal.TabIndex = 1;
            this.chkNucal.CheckedChanged += new System.EventHandler(this.chkNucal_CheckedChanged);
            // 
            // chkScapular
            // 
            this.chkScapular.Location = new System.Drawing.Point(480, 87);
            this.chkScapular.Name = "chkScapular";
            this.chkScapular.Properties.Caption = "";
            this.chkScapular.Size = new System.Drawing.Size(18, 17);
            this.chkScapular.TabIndex = 1;
            this.chkScapular.CheckedChanged += new System.EventHandler(this.chkScapular_CheckedChanged);
            // 
            // chkInterscapular
            // 
            this.chkInterscapular.Location = new System.Drawing.Point(460, 108);
            this.chkInterscapular.Name = "chkInterscapular";
            this.chkInterscapular.Properties.Caption = "";
            this.chkInterscapular.Size = new System.Drawing.Size(18, 17);
            this.chkInterscapular.TabIndex = 1;
            this.chkInterscapular.CheckedChanged += new System.EventHandler(this.chkInterscapular_CheckedChanged);
            // 
            // chkVertebral
            // 
            this.chkVertebral.Location = new System.Drawing.Point(478, 129);
            this.chkVertebral.Name = "chkVertebral";
            this.chkVertebral.Properties.Caption = "";
            this.chkVertebral.Size = new System.Drawing.Size(18, 17);
            this.chkVertebral.TabIndex = 1;
            this.chkVertebral.CheckedChanged += new System.EventHandler(this.chkVertebral_CheckedChanged);
            // 
            // chkLumbar
            // 
            this.chkLumbar.Location = new System.Drawing.Point(484, 173);
            this.chkLumbar.Name = "chkLumbar";
            this.chkLumbar.Properties.Caption = "";
            this.chkLumbar.Size = new System.Drawing.Size(18, 17);
            this.chkLumbar.TabIndex = 1;
            this.chkLumbar.CheckedChanged += new System.EventHandler(this.chkLumbar_CheckedChanged);
            // 
            // chkGluteal
            // 
            this.chkGluteal.Location = new System.Drawing.Point(484, 217);
            this.chkGluteal.Name = "chkGluteal";
            this.chkGluteal.Properties.Caption = "";
            this.chkGluteal.Size = new System.Drawing.Size(18, 17);
            this.chkGluteal.TabIndex = 1;
            this.chkGluteal.CheckedChanged += new System.EventHandler(this.chkGluteal_CheckedChanged);
            // 
            // chkSacral
            // 
            this.chkSacral.Location = new System.Drawing.Point(488, 195);
            this.chkSacral.Name = "chkSacral";
            this.chkSacral.Properties.Caption = "";
            this.chkSacral.Size = new System.Drawing.Size(18, 17);
            this.chkSacral.TabIndex = 1;
            this.chkSacral.CheckedChanged += new System.EventHandler(this.chkSacral_CheckedChanged);
            // 
            // chkPerineal
            // 
            this.chkPerineal.Location = new System.Drawing.Point(482, 295);
            this.chkPerineal.Name = "chkPerineal";
            this.chkPerineal.Properties.Caption = "";
            this.chkPerineal.Size = new System.Drawing.Size(18, 17);
            this.chkPerineal.TabIndex = 1;
            this.chkPerineal.CheckedChanged += new System.EventHandler(this.chkPerineal_CheckedChanged);
            // 
            // chkDorsumHand
            // 
            this.chkDorsumHand.Location = new System.Drawing.Point(481, 261);
            this.chkDorsumHand.Name = "chkDorsumHand";
            this.chkDorsumHand.Properties.Caption = "";
            this.chkDorsumHand.Size = new System.Drawing.Size(18, 17);
            this.chkDorsumHand.TabIndex = 1;
            this.chkDorsumHand.CheckedChanged += new System.EventHandler(this.chkDorsumHand_CheckedChanged);
            // 
            // chkPopliteal
            // 
            this.chkPopliteal.Location = new System.Drawing.Point(479, 342);
            this.chkPopliteal.Name = "chkPopliteal";
            this.chkPopliteal.Properties.Caption = "";
            this.chkPopliteal.Size = new System.Drawing.Size(18, 17);
            this.chkPopliteal.TabIndex = 1;
            this.chkPopliteal.CheckedChanged += new System.EventHandler(this.chkPopliteal_CheckedChanged);
            // 
            // chkCalcaneal
            // 
            this.chkCalcaneal.Location = new System.Drawing.Point(474, 454);
            this.chkCalcaneal.Name = "chkCalcaneal";
            this.chkCalcaneal.Properties.Caption = "";
            this.chkCalcaneal.Size = new System.Drawing.Size(18, 17);
            this.chkCalcaneal.TabIndex = 1;
            this.chkCalcaneal.CheckedChanged += new System.EventHandler(this.chkCalcaneal_CheckedChanged);
            // 
            // chkTarsalRear
            // 
            this.chkTarsalRear.Location = new System.Drawing.Point(297, 433);
            this.chkTarsalRear.Name = "chkTarsalRear";
            this.chkTarsalRear.Properties.Caption = "";
            this.chkTarsalRear.Size = new System.Drawing.Size(18, 17);
            this.chkTarsalRear.TabIndex = 1;
            this.chkTarsalRear.CheckedChanged += new System.EventHandler(this.chkTarsalRear_CheckedChanged);
            // 
            // chkCruralRear
            // 
            this.chkCruralRear.Location = new System.Drawing.Point(297, 376);
            this.chkCruralRear.Name = "chkCruralRear";
            this.chkCruralRear.Properties.Caption = "";
            this.chkCruralRear.Size = new System.Drawing.Size(18, 17);
            this.chkCruralRear.TabIndex = 1;
            this.chkCruralRear.CheckedChanged += new System.EventHandler(this.chkCruralRear_CheckedChanged);
            // 
            // chkFemoralRear
            // 
            this.chkFemoralRear.Location = new System.Drawing.Point(299, 303);
            this.chkFemoralRear.Name = "chkFemoralRear";
            this.chkFemoralRear.Properties.Caption = "";
            this.chkFemoralRear.Size = new System.Drawing.Size(18, 17);
            this.chkFemoralRear.TabIndex = 1;
            this.chkFemoralRear.CheckedChanged += new System.EventHandler(this.chkFemoralRear_CheckedChanged);
            // 
            // chkCarpalRear
            // 
            this.chkCarpalRear.Location = new System.Drawing.Point(297, 272);
            this.chkCarpalRear.Name = "chkCarpalRear";
            this.chkCarpalRear.Properties.Caption = "";
            this.chkCarpalRear.Size = new System.Drawing.Size(18, 17);
            this.chkCarpalRear.TabIndex = 1;
            this.chkCarpalRear.CheckedChanged += new System.EventHandler(this.chkCarpalRear_CheckedChanged);
            // 
            // chkCoxalRear
            // 
            this.chkCoxalRear.Location = new System.Drawing.Point(297, 207);
            this.chkCoxalRear.Name = "chkCoxalRear";
            this.chkCoxalRear.Properties.Caption = "";
            this.chkCoxalRear.Size = new System.Drawing.Size(18, 17);
            this.chkCoxalRear.TabIndex = 1;
            this.chkCoxalRear.CheckedChanged += new System.EventHandler(this.chkCoxalRear_CheckedChanged);
            // 
            // chkCoxalFront
            // 
            this.chkCoxalFront.Location = new System.Drawing.Point(246, 207);
            this.chkCoxalFront.Name = "chkCoxalFront";
            this.chkCoxalFront.Properties.Caption = "";
            this.chkCoxalFront.Size = new System.Drawing.Size(18, 17);
            this.chkCoxalFront.TabIndex = 1;
            this.chkCoxalFront.CheckedChanged += new System.EventHandler(this.chkCoxalFront_CheckedChanged);
            // 
            // chkCarpalFront
            // 
            this.chkCarpalFront.Location = new System.Drawing.Point(244, 272);
            this.chkCarpalFront.Name = "chkCarpalFront";
            this.chkCarpalFront.Properties.Caption = "";
            this.chkCarpalFront.Size = new System.Drawing.Size(18, 17);
            this.chkCarpalFront.TabIndex = 1;
            this.chkCarpalFront.CheckedChanged += new System.EventHandler(this.chkCarpalFront_CheckedChanged);
            // 
            // chkFemoralFront
            // 
            this.chkFemoralFront.Location = new System.Drawing.Point(242, 303);
            this.chkFemoralFront.Name = "chkFemoralFront";
            this.chkFemoralFront.Properties.Caption = "";
            this.chkFemoralFront.Size = new System.Drawing.Size(18, 17);
            this.chkFemoralFront.TabIndex = 1;
            this.chkFemoralFront.CheckedChanged += new System.EventHandler(this.chkFemoralFront_CheckedChanged);
            // 
            // chkTarsalFront
            // 
            this.chkTarsalFront.Location = new System.Drawing.Point(246, 433);
            this.chkTarsalFront.Name = "chkTarsulFront";
            this.chkTarsalFront.Properties.Caption = "";
            this.chkTarsalFront.Size = new System.Drawing.Size(18, 17);
            this.chkTarsalFront.TabIndex = 1;
            this.chkTarsalFront.CheckedChanged += new System.EventHandler(this.chkTarsalFront_CheckedChanged);
            // 
            // chkCruralFront
            // 
            this.chkCruralFront.Location = new System.Drawing.Point(246, 376);
            this.chkCruralFront.Name = "chkCruralFront";
            this.chkCruralFront.Properties.Caption = "";
            this.chkCruralFront.Size = new System.Drawing.Size(18, 17);
            this.chkCruralFront.TabIndex = 1;
            this.chkCruralFront.CheckedChanged += new System.EventHandler(this.chkCruralFront_CheckedChanged);
            // 
            // chkAntibrachialRear
            // 
            this.chkAntibrachialRear.Location = new System.Drawing.Point(308, 184);
            this.chkAntibrachialRear.Name = "chkAntibrachialRear";
            this.chkAntibrachialRear.Properties.Caption = "";
            this.chkAntibrachialRear.Size = new System.Drawing.Size(18, 17);
            this.chkAntibrachialRear.TabIndex = 1;
            this.chkAntibrachialRear.CheckedChanged += new System.EventHandler(this.chkAntibrachialRear_CheckedChanged);
            // 
            // chkAntibrachialFront
            // 
            this.chkAntibrachialFront.Location = new System.Drawing.Point(234, 184);
            this.chkAntibrachialFront.Name = "chkAntibrachialFront";
            this.chkAntibrachialFront.Properties.Caption = "";
            this.chkAntibrachialFront.Size = new System.Drawing.Size(18, 17);
            this.chkAntibrachialFront.TabIndex = 1;
            this.chkAntibrachialFront.CheckedChanged += new System.EventHandler(this.chkAntibrachialFront_CheckedChanged);
            // 
            // chkCubitalFront
            // 
            this.chkCubitalFront.Location = new System.Drawing.Point(242, 162);
            this.chkCubitalFront.Name = "chkCubitalFront";
            this.chkCubitalFront.Properties.Caption = "";
            this.chkCubitalFront.Size = new System.Drawing.Size(18, 17);
            this.chkCubitalFront.TabIndex = 1;
            this.chkCubitalFront.CheckedChanged += new System.EventHandler(this.chkCubitalFront_CheckedChanged);
            // 
            // chkThoracicFront
            // 
            this.chkThoracicFront.Location = new System.Drawing.Point(241, 141);
            this.chkThoracicFront.Name = "chkThoracicFront";
            this.chkThoracicFront.Properties.Caption = "";
            this.chkThoracicFront.Size = new System.Drawing.Size(18, 17);
            this.chkThoracicFront.TabIndex = 1;
            this.chkThoracicFront.CheckedChanged += new System.EventHandler(this.chkThoracicFront_CheckedChanged);
            // 
            // chkBrachialFront
            // 
            this.chkBrachialFront.Location = new System.Drawing.Point(242, 121);
            this.chkBrachialFront.Name = "chkBrachialFront";
            this.chkBrachialFront.Properties.Caption = "";
            this.chkBrachialFront.Size = new System.Drawing.Size(18, 17);
            this.chkBrachialFront.TabIndex = 1;
            this.chkBrachialFront.CheckedChanged += new System.EventHandler(this.chkBrachialFront_CheckedChanged);
            // 
            // chkAcromialFront
            // 
            this.chkAcromialFront.Location = new System.Drawing.Point(237, 96);
            this.chkAcromialFront.Name = "chkAcromialFront";
            this.chkAcromialFront.Properties.Caption = "";
            this.chkAcromialFront.Size = new System.Drawing.Size(18, 17);
            this.chkAcromialFront.TabIndex = 1;
            this.chkAcromialFront.CheckedChanged += new System.EventHandler(this.chkAcromialFront_CheckedChanged);
            // 
            // chkCervicalFront
            // 
            this.chkCervicalFront.Location = new System.Drawing.Point(240, 76);
            this.chkCervicalFront.Name = "chkCervicalFront";
            this.chkCervicalFront.Properties.Caption = "";
            this.chkCervicalFront.Size = new System.Drawing.Size(18, 17);
            this.chkCervicalFront.TabIndex = 1;
            this.chkCervicalFront.CheckedChanged += new System.EventHandler(this.chkCervicalFront_CheckedChanged);
            // 
            // chkCranialFront
            // 
            this.chkCranialFront.Location = new System.Drawing.Point(242, 15);
            this.chkCranialFront.Name = "chkCranialFront";
            this.chkCranialFront.Properties.Caption = "";
            this.chkCranialFront.Size = new System.Drawing.Size(18, 17);
            this.chkCranialFront.TabIndex = 1;
            this.chkCranialFront.CheckedChanged += new System.EventHandler(this.chkCranialFront_CheckedChanged);
            // 
            // chkAcromialRear
            // 
            this.chkAcromialRear.Location = new System.Drawing.Point(303, 96);
            this.chkAcromialRear.Name = "chkAcromialRear";
            this.chkAcromialRear.Properties.Caption = "";
            this.chkAcromialRear.Size = new System.Drawing.Size(18, 17);
            this.chkAcromialRear.TabIndex = 1;
            this.chkAcromialRear.CheckedChanged += new System.EventHandler(this.chkAcromialRear_CheckedChanged);
            // 
            // chkCubitalRear
            // 
            this.chkCubitalRear.Location = new System.Drawing.Point(299, 162);
            this.chkCubitalRear.Name = "chkCubitalRear";
            this.chkCubitalRear.Properties.Caption = "";
            this.chkCubitalRear.Size = new System.Drawing.Size(18, 17);
            this.chkCubitalRear.TabIndex = 1;
            this.chkCubitalRear.CheckedChanged += new System.EventHandler(this.chkCubitalRear_CheckedChanged);
            // 
            // chkFacial
            // 
            this.chkFacial.Location = new System.Drawing.Point(51, 45);
            this.chkFacial.Name = "chkFacial";
            this.chkFacial.Properties.Caption = "";
            this.chkFacial.Size = new System.Drawing.Size(18, 17);
            this.chkFacial.TabIndex = 1;
            this.chkFacial.CheckedChanged += new System.EventHandler(this.chkFacial_CheckedChanged);
            // 
            // chkThoracicRear
            // 
            this.chkThoracicRear.Location = new System.Drawing.Point(299, 141);
            this.chkThoracicRear.Name = "chkThoracicRear";
            this.chkThoracicRear.Properties.Caption = "";
            this.chkThoracicRear.Size = new System.Drawing.Size(18, 17);
            this.chkThoracicRear.TabIndex = 1;
            this.chkThoracicRear.CheckedChanged += new System.EventHandler(this.chkThoracicRear_CheckedChanged);
            // 
            // chkBrachialRear
            // 
            this.chkBrachialRear.Location = new System.Drawing.Point(301, 121);
            this.chkBrachialRear.Name = "chkBrachialRear";
            this.chkBrachialRear.Properties.Caption = "";
            this.chkBrachialRear.Size = new System.Drawing.Size(18, 17);
            this.chkBrachialRear.TabIndex = 1;
            this.chkBrachialRear.CheckedChanged += new System.EventHandler(this.chkBrachialRear_CheckedChanged);
            // 
            // chkCervicalRear
            // 
            this.chkCervicalRear.Location = new System.Drawing.Point(302, 76);
            this.chkCervicalRear.Name = "chkCervicalRear";
            this.chkCervicalRear.Properties.Caption = "";
            this.chkCervicalRear.Size = new System.Drawing.Size(18, 17);
            this.chkCervicalRear.TabIndex = 1;
            this.chkCervicalRear.CheckedChanged += new System.EventHandler(this.chkCervicalRear_CheckedChanged);
            // 
            // chkCranialRear
            // 
            this.chkCranialRear.Location = new System.Drawing.Point(298, 15);
            this.chkCranialRear.Name = "chkCranialRear";
            this.chkCranialRear.Properties.Caption = "";
            this.chkCranialRear.Size = new System.Drawing.Size(18, 17);
            this.chkCranialRear.TabIndex = 1;
            this.chkCranialRear.CheckedChanged += new System.EventHandler(this.chkCranialRear_CheckedChanged);
            // 
            // chkPectoral
            // 
            this.chkPectoral.Location = new System.Drawing.Point(60, 105);
            this.chkPectoral.Name = "chkPectoral";
            this.chkPectoral.Properties.Caption = "";
            this.chkPectoral.Size = new System.Drawing.Size(18, 17);
            this.chkPectoral.TabIndex = 1;
            this.chkPectoral.CheckedChanged += new System.EventHandler(this.chkPectoral_CheckedChanged);
            // 
            // chkSternum
            // 
            this.chkSternum.Location = new System.Drawing.Point(53, 123);
            this.chkSternum.Name = "chkSternum";
            this.chkSternum.Properties.Caption = "";
            this.chkSternum.Size = new System.Drawing.Size(18, 17);
            this.chkSternum.TabIndex = 1;
            this.chkSternum.CheckedChanged += new System.EventHandler(this.chkSternum_CheckedChanged);
            // 
            // chkAbdominal
            // 
            this.chkAbdominal.Location = new System.Drawing.Point(72, 161);
            this.chkAbdominal.Name = "chkAbdominal";
            this.chkAbdominal.Properties.Caption = "";
            this.chkAbdominal.Size = new System.Drawing.Size(18, 17);
            this.chkAbdominal.TabIndex = 1;
            this.chkAbdominal.CheckedChanged += new System.EventHandler(this.chkAbdominal_CheckedChanged);
            // 
            // chkUmbilical
            // 
            this.chkUmbilical.Location = new System.Drawing.Point(63, 184);
            this.chkUmbilical.Name = "chkUmbilical";
            this.chkUmbilical.Properties.Caption = "";
            this.chkUmbilical.Size = new System.Drawing.Size(18, 17);
            this.chkUmbilical.TabIndex = 1;
            this.chkUmbilical.CheckedChanged += new System.EventHandler(this.chkUmbilical_CheckedChanged);
            // 
            // chkInguinal
            // 
            this.chkInguinal.Location = new System.Drawing.Point(60, 205);
            this.chkInguinal.Name = "chkInguinal";
            this.chkInguinal.Properties.Caption = "";
            this.chkInguinal.Size = new System.Drawing.Size(18, 17);
            this.chkInguinal.TabIndex = 1;
            this.chkInguinal.CheckedChanged += new System.EventHandler(this.chkInguinal_CheckedChanged);
            // 
            // chkPalmar
            // 
            this.chkPalmar.Location = new System.Drawing.Point(55, 270);
            this.chkPalmar.Name = "chkPalmar";
            this.chkPalmar.Properties.Caption = "";
            this.chkPalmar.Size = new System.Drawing.Size(18, 17);
            this.chkPalmar.TabIndex = 1;
            this.chkPalmar.CheckedChanged += new System.EventHandler(this.chkPalmar_CheckedChanged);
            // 
            // chkPubic
            // 
            this.chkPubic.Location = new System.Drawing.Point(50, 291);
            this.chkPubic.Name = "chkPubic";
            this.chkPubic.Properties.Caption = "";
            this.chkPubic.Size = new System.Drawing.Size(18, 17);
            this.chkPubic.TabIndex = 1;
            this.chkPubic.CheckedChanged += new System.EventHandler(this.chkPubic_CheckedChanged);
            // 
            // chkPatella
            // 
            this.chkPatella.Location = new System.Drawing.Point(53, 342);
            this.chkPatella.Name = "chkPatella";
            this.chkPatella.Properties.Caption = "";
            this.chkPatella.Size = new System.Drawing.Size(18, 17);
            this.chkPatella.TabIndex = 1;
            this.chkPatella.CheckedChanged += new System.EventHandler(this.chkPatella_CheckedChanged);
            // 
            // chkDorsum
            // 
            this.chkDorsum.Location = new System.Drawing.Point(91, 447);
            this.chkDorsum.Name = "chkDorsum";
            this.chkDorsum.Properties.Caption = "";
            this.chkDorsum.Size = new System.Drawing.Size(18, 17);
            this.chkDorsum.TabIndex = 1;
            this.chkDorsum.CheckedChanged += new System.EventHandler(this.chkDorsum_CheckedChanged);
            // 
            // Incident
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(559, 487);
            this.Controls.Add(this.chkDorsumHand);
            this.Controls.Add(this.chkCoxalFront);
            this.Controls.Add(this.chkCubitalRear);
            this.Controls.Add(this.chkAcromialRear);
            this.Controls.Add(this.chkDorsum);
            this.Controls.Add(this.chkPatella);
            this.Controls.Add(this.chkPubic);
            this.Controls.Add(this.chkPalmar);
            this.Controls.Add(this.chkInguinal);
            this.Controls.Add(this.chkUmbilical);
            this.Controls.Add(this.chkAbdominal);
            this.Controls.Add(this.chkSternum);
            this.Controls.Add(this.chkPectoral);
            this.Controls.Add(this.chkFacial);
            this.Controls.Add(this.chkCranialRear);
            this.Controls.Add(this.chkCranialFront);
            this.Controls.Add(this.chkCervicalRear);
            this.Controls.Add(this.chkCervicalFront);
            this.Controls.Add(this.chkAcromialFront);
            this.Controls.Add(this.chkBrachialFront);
            this.Controls.Add(this.chkBrachialRear);
            this.Controls.Add(this.chkThoracicRear);
            this.Controls.Add(this.chkThoracicFront);
            this.Controls.Add(this.chkCubitalFront);
            this.Controls.Add(this.chkAntibrachialFront);
            this.Controls.Add(this.chkAntibrachialRear);
            this.Controls.Add(this.chkCoxalRear);
            this.Controls.Add(this.chkCarpalFront);
            this.Controls.Add(this.chkCarpalRear);
            this.Controls.Add(this.chkFemoralFront);
            this.Controls.Add(this.chkFemoralRear);
            this.Controls.Add(this.chkCruralFront);
            this.Controls.Add(this.chkCruralRear);
            this.Controls.Add(this.chkTarsalFront);
            this.Controls.Add(this.chkTarsalRear);
            this.Controls.Add(this.chkCalcaneal);
            this.Controls.Add(this.chkPopliteal);
            this.Controls.Add(this.chkPerineal);
            this.Controls.Add(this.chkSacral);
            this.Controls.Add(this.chkGluteal);
            this.Controls.Add(this.chkLumbar);
            this.Controls.Add(this.chkVertebral);
            this.Controls.Add(this.chkInterscapular);
            this.Controls.Add(this.chkScapular);
            this.Controls.Add(this.chkNucal);
            this.Controls.Add(this.picInjury);
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "Incident";
            this.Text = "Select the body part/s injured in this incident, then close this window";
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.Incident_FormClosed);
            this.Load += new System.EventHandler(this.Incident_Load);
            ((System.ComponentModel.ISupportInitialize)(this.picInjury.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkNucal.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkScapular.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkInterscapular.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkVertebral.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkLumbar.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkGluteal.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkSacral.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkPerineal.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkDorsumHand.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkPopliteal.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCalcaneal.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTarsalRear.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCruralRear.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkFemoralRear.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCarpalRear.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCoxalRear.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCoxalFront.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCarpalFront.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkFemoralFront.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTarsalFront.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCruralFront.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAntibrachialRear.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAntibrachialFront.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCubitalFront.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkThoracicFront.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkBrachialFront.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAcromialFront.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCervicalFront.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCranialFront.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAcromialRear.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCubitalRear.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkFacial.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkThoracicRear.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkBrachialRear.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCervicalRear.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCranialRear.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkPectoral.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkSternum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAbdominal.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkUmbilical.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkInguinal.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkPalmar.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkPubic.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkPatella.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkDorsum.Properties)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private DevExpress.XtraEditors.PictureEdit picInjury;
        private DevExpress.XtraEditors.CheckEdit chkNucal;
        private DevExpress.XtraEditors.CheckEdit chkScapular;
        private DevExpress.XtraEditors.CheckEdit chkInterscapular;
        private DevExpress.XtraEditors.CheckEdit chkVertebral;
        private DevExpress.XtraEditors.CheckEdit chkLumbar;
        private DevExpress.XtraEditors.CheckEdit chkGluteal;
        private DevExpress.XtraEditors.CheckEdit chkSacral;
        private DevExpress.XtraEditors.CheckEdit chkPerineal;
        private DevExpress.XtraEditors.CheckEdit chkDorsumHand;
        private DevExpress.XtraEditors.CheckEdit chkPopliteal;
        private DevExpress.XtraEditors.CheckEdit chkCalcaneal;
        private DevExpress.XtraEditors.CheckEdit chkTarsalRear;
        private DevExpress.XtraEditors.CheckEdit chkCruralRear;
        private DevExpress.XtraEditors.CheckEdit chkFemoralRear;
        private DevExpress.XtraEditors.CheckEdit chkCarpalRear;
        private DevExpress.XtraEditors.CheckEdit chkCoxalRear;
        private DevExpress.XtraEditors.CheckEdit chkCoxalFront;
        private DevExpress.XtraEditors.CheckEdit chkCarpalFront;
        private DevExpress.XtraEditors.CheckEdit chkFemoralFront;
        private DevExpress.XtraEditors.CheckEdit chkTarsalFront;
        private DevExpress.XtraEditors.CheckEdit chkCruralFront;
        private DevExpress.XtraEditors.CheckEdit chkAntibrachialRear;
        private DevExpress.XtraEditors.CheckEdit chkAntibrachialFront;
        private DevExpress.XtraEditors.CheckEdit chkCubitalFront;
        private DevExpress.XtraEditors.CheckEdit chkThoracicFront;
        private DevExpress.XtraEditors.CheckEdit chkBrachialFront;
        private DevExpress.XtraEditors.CheckEdit chkAcromialFront;
        private DevExpress.XtraEditors.CheckEdit chkCervicalFront;
        private DevExpress.XtraEditors.CheckEdit chkCranialFront;
        private DevExpress.XtraEditors.CheckEdit chkAcromialRear;
        private DevExpress.XtraEditors.CheckEdit chkCubitalRear;
        private DevExpress.XtraEditors.CheckEdit chkFacial;
        private DevExpress.XtraEditors.CheckEdit chkThoracicRear;
        private DevExpress.XtraEditors.CheckEdit chkBrachialRear;
        private DevExpress.XtraEditors.CheckEdit chkCervicalRear;
        private DevExpress.XtraEditors.CheckEdit chkCranialRear;
        private DevExpress.XtraEditors.CheckEdit chkPectoral;
        private DevExpress.XtraEditors.CheckEdit chkSternum;
        private DevExpress.XtraEditors.CheckEdit chkAbdominal;
        private DevExpress.XtraEditors.CheckEdit chkUmbilical;
        private DevExpress.XtraEditors.CheckEdit chkInguinal;
        private DevExpress.XtraEditors.CheckEdit chkPalmar;
        private DevExpress.XtraEditors.CheckEdit chkPubic;
        private DevExpress.XtraEditors.CheckEdit chkPatella;
        private DevExpress.XtraEditors.CheckEdit chkDorsum;
    }
}
