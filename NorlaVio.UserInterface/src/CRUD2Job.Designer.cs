using global::DevExpress.XtraEditors;
using global::DevExpress.XtraEditors.Controls;
using global::System.Reflection;
namespace NorlaVio.UserInterface
{

    public partial class CRUD2Job : BaseJob
    {
        private void InitializeComponent()
        {
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip2 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem2 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem2 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip3 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem3 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem3 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip4 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem4 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem4 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip5 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem5 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem5 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip6 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem6 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem6 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip7 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem7 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem7 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip8 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem8 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem8 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip9 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem9 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem9 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip10 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem10 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem10 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip11 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem11 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem11 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip12 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem12 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem12 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip13 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem13 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem13 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip14 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem14 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem14 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip15 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem15 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem15 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip16 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem16 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem16 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip17 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem17 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem17 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip18 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem18 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem18 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip19 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem19 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem19 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip20 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem20 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem20 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip21 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem21 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem21 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip22 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem22 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem22 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip23 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem23 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem23 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip24 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem24 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem24 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip25 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem25 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem25 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip26 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem26 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem26 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip27 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem27 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem27 = new DevExpress.Utils.ToolTipItem();
            this.popupMeta = new DevExpress.XtraEditors.PopupContainerEdit();
            this.popMeta = new DevExpress.XtraEditors.PopupContainerControl();
            this.xcbJobLocations = new DevExpress.XtraEditors.LookUpEdit();
            this.labelControl25 = new DevExpress.XtraEditors.LabelControl();
            this.xcbFailureMode = new DevExpress.XtraEditors.LookUpEdit();
            this.label2 = new System.Windows.Forms.Label();
            this.xcbChargeType = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbResponse = new DevExpress.XtraEditors.LookUpEdit();
            this.label3 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.label9 = new System.Windows.Forms.Label();
            this.label12 = new System.Windows.Forms.Label();
            this.xcbCause = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbSatisfaction = new DevExpress.XtraEditors.LookUpEdit();
            this.popupPeople = new DevExpress.XtraEditors.PopupContainerEdit();
            this.popPeople = new DevExpress.XtraEditors.PopupContainerControl();
            this.labelControl18 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl17 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl16 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl19 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl21 = new DevExpress.XtraEditors.LabelControl();
            this.btnRaisedByEmail = new DevExpress.XtraEditors.SimpleButton();
            this.btnRequestedByEmail = new DevExpress.XtraEditors.SimpleButton();
            this.btnRaisedBySMS = new DevExpress.XtraEditors.SimpleButton();
            this.btnRequestedBySMS = new DevExpress.XtraEditors.SimpleButton();
            this.btnSuperEmail = new DevExpress.XtraEditors.SimpleButton();
            this.btnTech2Email = new DevExpress.XtraEditors.SimpleButton();
            this.btnAllocatedEmail = new DevExpress.XtraEditors.SimpleButton();
            this.btnSuperSMS = new DevExpress.XtraEditors.SimpleButton();
            this.btnTech2SMS = new DevExpress.XtraEditors.SimpleButton();
            this.btnAllocatedSMS = new DevExpress.XtraEditors.SimpleButton();
            this.xcb2ndTech = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbSupervisor = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbAllocated = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbRequestedBy = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbBookedInBy = new DevExpress.XtraEditors.LookUpEdit();
            this.popupDates = new DevExpress.XtraEditors.PopupContainerEdit();
            this.popDates = new DevExpress.XtraEditors.PopupContainerControl();
            this.lbldtePickedUp = new DevExpress.XtraEditors.LabelControl();
            this.timePickedUp = new DevExpress.XtraEditors.TimeEdit();
            this.dtePickedUp = new DevExpress.XtraEditors.DateEdit();
            this.lbldteCompleted = new DevExpress.XtraEditors.LabelControl();
            this.lbldteApproved = new DevExpress.XtraEditors.LabelControl();
            this.lbldteQuoted = new DevExpress.XtraEditors.LabelControl();
            this.lbldteEquipIn = new DevExpress.XtraEditors.LabelControl();
            this.timeJobCompleted = new DevExpress.XtraEditors.TimeEdit();
            this.timeApproved = new DevExpress.XtraEditors.TimeEdit();
            this.timeEquipIn = new DevExpress.XtraEditors.TimeEdit();
            this.dteJobCompleted = new DevExpress.XtraEditors.DateEdit();
            this.timeQuoted = new DevExpress.XtraEditors.TimeEdit();
            this.dteApproved = new DevExpress.XtraEditors.DateEdit();
            this.dteEquipIn = new DevExpress.XtraEditors.DateEdit();
            this.dteQuoted = new DevExpress.XtraEditors.DateEdit();
            this.lbldteJobIn = new DevExpress.XtraEditors.LabelControl();
            this.timeJobIn = new DevExpress.XtraEditors.TimeEdit();
            this.dteJobIn = new DevExpress.XtraEditors.DateEdit();
            this.lbldteInvoiced = new DevExpress.XtraEditors.LabelControl();
            this.lbldteRepaired = new DevExpress.XtraEditors.LabelControl();
            this.lbldteJobDue = new DevExpress.XtraEditors.LabelControl();
            this.timeInvoiced = new DevExpress.XtraEditors.TimeEdit();
            this.timeJobDue = new DevExpress.XtraEditors.TimeEdit();
            this.timeRepaired = new DevExpress.XtraEditors.TimeEdit();
            this.dteInvoiced = new DevExpress.XtraEditors.DateEdit();
            this.dteJobDue = new DevExpress.XtraEditors.DateEdit();
            this.dteRepaired = new DevExpress.XtraEditors.DateEdit();
            this.lbldteActivity = new DevExpress.XtraEditors.LabelControl();
            this.timeActivity = new DevExpress.XtraEditors.TimeEdit();
            this.dteActivity = new DevExpress.XtraEditors.DateEdit();
            this.popupCustomer = new DevExpress.XtraEditors.PopupContainerEdit();
            this.popCustomer = new DevExpress.XtraEditors.PopupContainerControl();
            this.btnEmail = new DevExpress.XtraEditors.SimpleButton();
            this.btnCustomerSMS = new DevExpress.XtraEditors.SimpleButton();
            this.btnCustomerSkype = new DevExpress.XtraEditors.SimpleButton();
            this.btnCustomer = new DevExpress.XtraEditors.SimpleButton();
            this.memoAddress = new DevExpress.XtraEditors.MemoEdit();
            this.label18 = new System.Windows.Forms.Label();
            this.label19 = new System.Windows.Forms.Label();
            this.txtCustOrderNum = new DevExpress.XtraEditors.TextEdit();
            this.txtCustomerContact = new DevExpress.XtraEditors.TextEdit();
            this.label14 = new System.Windows.Forms.Label();
            this.xcbCustomer = new DevExpress.XtraEditors.LookUpEdit();
            this.popupClient = new DevExpress.XtraEditors.PopupContainerEdit();
            this.popClient = new DevExpress.XtraEditors.PopupContainerControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.btnClientEmail = new DevExpress.XtraEditors.SimpleButton();
            this.label17 = new System.Windows.Forms.Label();
            this.labelControl5 = new DevExpress.XtraEditors.LabelControl();
            this.txtQuoteNum = new DevExpress.XtraEditors.TextEdit();
            this.txtDebtorCode = new DevExpress.XtraEditors.TextEdit();
            this.txtClientOrder = new DevExpress.XtraEditors.TextEdit();
            this.btnClientSMS = new DevExpress.XtraEditors.SimpleButton();
            this.btnClientSkype = new DevExpress.XtraEditors.SimpleButton();
            this.btnClient = new DevExpress.XtraEditors.SimpleButton();
            this.xcbClients = new DevExpress.XtraEditors.LookUpEdit();
            this.popEquip = new DevExpress.XtraEditors.PopupContainerControl();
            this.grpLastServiced = new DevExpress.XtraEditors.GroupControl();
            this.spinCurrentHours = new DevExpress.XtraEditors.SpinEdit();
            this.labelControl22 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl24 = new DevExpress.XtraEditors.LabelControl();
            this.spinCurrentKlms = new DevExpress.XtraEditors.SpinEdit();
            this.spinLastServicedHours = new DevExpress.XtraEditors.SpinEdit();
            this.labelControl8 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl12 = new DevExpress.XtraEditors.LabelControl();
            this.spinLastServicedKs = new DevExpress.XtraEditors.SpinEdit();
            this.memoLocation = new DevExpress.XtraEditors.MemoEdit();
            this.btnMap = new DevExpress.XtraEditors.SimpleButton();
            this.txtLat = new DevExpress.XtraEditors.TextEdit();
            this.txtLong = new DevExpress.XtraEditors.TextEdit();
            this.lblLat = new DevExpress.XtraEditors.LabelControl();
            this.lblLong = new DevExpress.XtraEditors.LabelControl();
            this.txtEquipDescrip = new DevExpress.XtraEditors.TextEdit();
            this.btnEquipment = new DevExpress.XtraEditors.SimpleButton();
            this.xcbEquipType = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbEquipment = new DevExpress.XtraEditors.LookUpEdit();
            this.label1 = new System.Windows.Forms.Label();
            this.lblLocation = new System.Windows.Forms.Label();
            this.popupEquip = new DevExpress.XtraEditors.PopupContainerEdit();
            ((System.ComponentModel.ISupportInitialize)(this.popupMeta.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.popMeta)).BeginInit();
            this.popMeta.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobLocations.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbFailureMode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbChargeType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbResponse.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCause.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSatisfaction.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.popupPeople.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.popPeople)).BeginInit();
            this.popPeople.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcb2ndTech.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSupervisor.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAllocated.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbRequestedBy.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbBookedInBy.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.popupDates.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.popDates)).BeginInit();
            this.popDates.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.timePickedUp.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dtePickedUp.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dtePickedUp.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeJobCompleted.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeApproved.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeEquipIn.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteJobCompleted.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteJobCompleted.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeQuoted.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteApproved.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteApproved.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteEquipIn.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteEquipIn.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteQuoted.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteQuoted.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeJobIn.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteJobIn.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteJobIn.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeInvoiced.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeJobDue.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeRepaired.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteInvoiced.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteInvoiced.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteJobDue.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteJobDue.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteRepaired.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteRepaired.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeActivity.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteActivity.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteActivity.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.popupCustomer.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.popCustomer)).BeginInit();
            this.popCustomer.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.memoAddress.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustOrderNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustomerContact.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCustomer.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.popupClient.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.popClient)).BeginInit();
            this.popClient.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtQuoteNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDebtorCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtClientOrder.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbClients.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.popEquip)).BeginInit();
            this.popEquip.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grpLastServiced)).BeginInit();
            this.grpLastServiced.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinCurrentHours.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinCurrentKlms.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinLastServicedHours.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinLastServicedKs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoLocation.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLat.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLong.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEquipDescrip.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipment.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.popupEquip.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // popupMeta
            // 
            this.popupMeta.EditValue = "Priority/Charge";
            this.popupMeta.Location = new System.Drawing.Point(215, 33);
            this.popupMeta.Name = "popupMeta";
            EditorButtonCollection editorButtonCollection1 = this.popupMeta.Properties.Buttons;
            EditorButton[] editorButtons1 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection1.AddRange(editorButtons1);
            this.popupMeta.Properties.PopupControl = this.popMeta;
            this.popupMeta.Size = new System.Drawing.Size(311, 20);
            this.popupMeta.TabIndex = 98;
            // 
            // popMeta
            // 
            this.popMeta.Controls.Add(this.xcbJobLocations);
            this.popMeta.Controls.Add(this.labelControl25);
            this.popMeta.Controls.Add(this.xcbFailureMode);
            this.popMeta.Controls.Add(this.label2);
            this.popMeta.Controls.Add(this.xcbChargeType);
            this.popMeta.Controls.Add(this.xcbResponse);
            this.popMeta.Controls.Add(this.label3);
            this.popMeta.Controls.Add(this.label5);
            this.popMeta.Controls.Add(this.label9);
            this.popMeta.Controls.Add(this.label12);
            this.popMeta.Controls.Add(this.xcbCause);
            this.popMeta.Controls.Add(this.xcbSatisfaction);
            this.popMeta.Location = new System.Drawing.Point(569, 59);
            this.popMeta.Name = "popMeta";
            this.popMeta.Size = new System.Drawing.Size(311, 132);
            this.popMeta.TabIndex = 96;
            // 
            // xcbJobLocations
            // 
            this.xcbJobLocations.Location = new System.Drawing.Point(82, 102);
            this.xcbJobLocations.Name = "xcbJobLocations";
            this.xcbJobLocations.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbJobLocations.Properties.AppearanceFocused.Options.UseBackColor = true;
            EditorButtonCollection editorButtonCollection2 = this.xcbJobLocations.Properties.Buttons;
            EditorButton[] editorButtons2 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection2.AddRange(editorButtons2);
            LookUpColumnInfoCollection lookUpColumnInfoCollection1 = this.xcbJobLocations.Properties.Columns;
            LookUpColumnInfo[] lookUpColumnInfos1 = new LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Location", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("LocationCode", "Location Code", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)};
            lookUpColumnInfoCollection1.AddRange(lookUpColumnInfos1);
            this.xcbJobLocations.Properties.DisplayMember = "Name";
            this.xcbJobLocations.Properties.DropDownRows = 5;
            this.xcbJobLocations.Properties.NullText = "";
            this.xcbJobLocations.Properties.PopupWidth = 200;
            this.xcbJobLocations.Properties.ReadOnly = true;
            this.xcbJobLocations.Properties.ValueMember = "ID";
            this.xcbJobLocations.Size = new System.Drawing.Size(223, 20);
            toolTipTitleItem1.Text = "Satisfaction\r\n";
            toolTipItem1.LeftIndent = 6;
            superToolTip1.Items.Add(toolTipTitleItem1);
            superToolTip1.Items.Add(toolTipItem1);
            this.xcbJobLocations.SuperTip = superToolTip1;
            this.xcbJobLocations.TabIndex = 4;
            // 
            // labelControl25
            // 
            this.labelControl25.Appearance.ForeColor = System.Drawing.Color.Black;
            this.labelControl25.Location = new System.Drawing.Point(31, 105);
            this.labelControl25.Name = "labelControl25";
            this.labelControl25.Size = new System.Drawing.Size(47, 13);
            this.labelControl25.TabIndex = 50;
            this.labelControl25.Text = "Location: ";
            // 
            // xcbFailureMode
            // 
            this.xcbFailureMode.Location = new System.Drawing.Point(82, 52);
            this.xcbFailureMode.Name = "xcbFailureMode";
            this.xcbFailureMode.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbFailureMode.Properties.AppearanceFocused.Options.UseBackColor = true;
            EditorButtonCollection editorButtonCollection3 = this.xcbFailureMode.Properties.Buttons;
            EditorButton[] editorButtons3 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection3.AddRange(editorButtons3);
            LookUpColumnInfoCollection lookUpColumnInfoCollection2 = this.xcbFailureMode.Properties.Columns;
            LookUpColumnInfo[] lookUpColumnInfos2 = new LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", 200, "Failure Mode"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FailureCode", 75, "Code")};
            lookUpColumnInfoCollection2.AddRange(lookUpColumnInfos2);
            this.xcbFailureMode.Properties.DisplayMember = "Description";
            this.xcbFailureMode.Properties.DropDownRows = 20;
            this.xcbFailureMode.Properties.NullText = "";
            this.xcbFailureMode.Properties.PopupWidth = 250;
            this.xcbFailureMode.Properties.ReadOnly = true;
            this.xcbFailureMode.Properties.ValueMember = "ID";
            this.xcbFailureMode.Size = new System.Drawing.Size(223, 20);
            toolTipTitleItem2.Text = "Cause";
            toolTipItem2.LeftIndent = 6;
            superToolTip2.Items.Add(toolTipTitleItem2);
            superToolTip2.Items.Add(toolTipItem2);
            this.xcbFailureMode.SuperTip = superToolTip2;
            this.xcbFailureMode.TabIndex = 2;
            // 
            // label2
            // 
            this.label2.BackColor = System.Drawing.Color.Transparent;
            this.label2.Location = new System.Drawing.Point(32, 77);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(47, 17);
            this.label2.TabIndex = 19;
            this.label2.Text = "Cause: ";
            this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // xcbChargeType
            // 
            this.xcbChargeType.Location = new System.Drawing.Point(82, 29);
            this.xcbChargeType.Name = "xcbChargeType";
            this.xcbChargeType.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbChargeType.Properties.AppearanceFocused.Options.UseBackColor = true;
            EditorButtonCollection editorButtonCollection4 = this.xcbChargeType.Properties.Buttons;
            EditorButton[] editorButtons4 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection4.AddRange(editorButtons4);
            LookUpColumnInfoCollection lookUpColumnInfoCollection3 = this.xcbChargeType.Properties.Columns;
            LookUpColumnInfo[] lookUpColumnInfos3 = new LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ChargeDescrip", "Charge Descrip", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Chargeable", "Chargeable", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)};
            lookUpColumnInfoCollection3.AddRange(lookUpColumnInfos3);
            this.xcbChargeType.Properties.DisplayMember = "Name";
            this.xcbChargeType.Properties.DropDownRows = 15;
            this.xcbChargeType.Properties.NullText = "";
            this.xcbChargeType.Properties.PopupWidth = 250;
            this.xcbChargeType.Properties.ReadOnly = true;
            this.xcbChargeType.Properties.ValueMember = "ID";
            this.xcbChargeType.Size = new System.Drawing.Size(223, 20);
            toolTipTitleItem3.Text = "Charge\r\n";
            toolTipItem3.LeftIndent = 6;
            toolTipItem3.Text = "Pick from list.\r\nThis field indicates whether this work order is chargeable (or " +
                "some other setting) to the client .\r\n";
            superToolTip3.Items.Add(toolTipTitleItem3);
            superToolTip3.Items.Add(toolTipItem3);
            this.xcbChargeType.SuperTip = superToolTip3;
            this.xcbChargeType.TabIndex = 1;
            // 
            // xcbResponse
            // 
            this.xcbResponse.Location = new System.Drawing.Point(82, 6);
            this.xcbResponse.Name = "xcbResponse";
            this.xcbResponse.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbResponse.Properties.AppearanceFocused.Options.UseBackColor = true;
            EditorButtonCollection editorButtonCollection5 = this.xcbResponse.Properties.Buttons;
            EditorButton[] editorButtons5 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection5.AddRange(editorButtons5);
            LookUpColumnInfoCollection lookUpColumnInfoCollection4 = this.xcbResponse.Properties.Columns;
            LookUpColumnInfo[] lookUpColumnInfos4 = new LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ResponseName", "Response", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ResponseDuration", "Duration", 50, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ResponseTag", "Tag", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ResponseID", "ResponseID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)};
            lookUpColumnInfoCollection4.AddRange(lookUpColumnInfos4);
            this.xcbResponse.Properties.DisplayMember = "ResponseName";
            this.xcbResponse.Properties.DropDownRows = 15;
            this.xcbResponse.Properties.NullText = "";
            this.xcbResponse.Properties.PopupWidth = 250;
            this.xcbResponse.Properties.ReadOnly = true;
            this.xcbResponse.Properties.ValueMember = "ID";
            this.xcbResponse.Size = new System.Drawing.Size(223, 20);
            toolTipTitleItem4.Text = "Priority\r\n";
            toolTipItem4.LeftIndent = 6;
            toolTipItem4.Text = "Pick from list.\r\nThis field inidicates the current priority that has been applie" +
                "d to this work order.";
            superToolTip4.Items.Add(toolTipTitleItem4);
            superToolTip4.Items.Add(toolTipItem4);
            this.xcbResponse.SuperTip = superToolTip4;
            this.xcbResponse.TabIndex = 0;
            // 
            // label3
            // 
            this.label3.BackColor = System.Drawing.Color.Transparent;
            this.label3.Location = new System.Drawing.Point(6, 54);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(73, 17);
            this.label3.TabIndex = 17;
            this.label3.Text = "Failure Mode: ";
            this.label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label5
            // 
            this.label5.BackColor = System.Drawing.Color.Transparent;
            this.label5.Location = new System.Drawing.Point(32, 32);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(47, 17);
            this.label5.TabIndex = 16;
            this.label5.Text = "Charge: ";
            this.label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label9
            // 
            this.label9.BackColor = System.Drawing.Color.Transparent;
            this.label9.Location = new System.Drawing.Point(30, 9);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(49, 18);
            this.label9.TabIndex = 15;
            this.label9.Text = "Priority: ";
            this.label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label12
            // 
            this.label12.BackColor = System.Drawing.Color.Transparent;
            this.label12.Location = new System.Drawing.Point(9, 77);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(66, 19);
            this.label12.TabIndex = 18;
            this.label12.Text = "Satisfaction:";
            this.label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.label12.Visible = false;
            // 
            // xcbCause
            // 
            this.xcbCause.Location = new System.Drawing.Point(82, 75);
            this.xcbCause.Name = "xcbCause";
            this.xcbCause.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbCause.Properties.AppearanceFocused.Options.UseBackColor = true;
            EditorButtonCollection editorButtonCollection6 = this.xcbCause.Properties.Buttons;
            EditorButton[] editorButtons6 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection6.AddRange(editorButtons6);
            LookUpColumnInfoCollection lookUpColumnInfoCollection5 = this.xcbCause.Properties.Columns;
            LookUpColumnInfo[] lookUpColumnInfos5 = new LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Points", "Points", 25, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SatisfactionID", "SatisfactionID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)};
            lookUpColumnInfoCollection5.AddRange(lookUpColumnInfos5);
            this.xcbCause.Properties.DisplayMember = "Description";
            this.xcbCause.Properties.DropDownRows = 5;
            this.xcbCause.Properties.NullText = "";
            this.xcbCause.Properties.PopupWidth = 200;
            this.xcbCause.Properties.ReadOnly = true;
            this.xcbCause.Properties.ValueMember = "ID";
            this.xcbCause.Size = new System.Drawing.Size(223, 20);
            toolTipTitleItem5.Text = "Satisfaction\r\n";
            toolTipItem5.LeftIndent = 6;
            superToolTip5.Items.Add(toolTipTitleItem5);
            superToolTip5.Items.Add(toolTipItem5);
            this.xcbCause.SuperTip = superToolTip5;
            this.xcbCause.TabIndex = 3;
            this.xcbCause.Visible = false;
            // 
            // xcbSatisfaction
            // 
            this.xcbSatisfaction.Location = new System.Drawing.Point(82, 75);
            this.xcbSatisfaction.Name = "xcbSatisfaction";
            this.xcbSatisfaction.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbSatisfaction.Properties.AppearanceFocused.Options.UseBackColor = true;
            EditorButtonCollection editorButtonCollection7 = this.xcbSatisfaction.Properties.Buttons;
            EditorButton[] editorButtons7 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection7.AddRange(editorButtons7);
            LookUpColumnInfoCollection lookUpColumnInfoCollection6 = this.xcbSatisfaction.Properties.Columns;
            LookUpColumnInfo[] lookUpColumnInfos6 = new LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CauseCode", "Cause Code", 60, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CauseID", "Cause ID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)};
            lookUpColumnInfoCollection6.AddRange(lookUpColumnInfos6);
            this.xcbSatisfaction.Properties.DisplayMember = "Description";
            this.xcbSatisfaction.Properties.DropDownRows = 10;
            this.xcbSatisfaction.Properties.NullText = "";
            this.xcbSatisfaction.Properties.PopupWidth = 250;
            this.xcbSatisfaction.Properties.ReadOnly = true;
            this.xcbSatisfaction.Properties.ValueMember = "ID";
            this.xcbSatisfaction.Size = new System.Drawing.Size(223, 20);
            toolTipTitleItem6.Text = "Cause";
            toolTipItem6.LeftIndent = 6;
            superToolTip6.Items.Add(toolTipTitleItem6);
            superToolTip6.Items.Add(toolTipItem6);
            this.xcbSatisfaction.SuperTip = superToolTip6;
            this.xcbSatisfaction.TabIndex = 13;
            this.xcbSatisfaction.Visible = false;
            // 
            // popupPeople
            // 
            this.popupPeople.EditValue = "People";
            this.popupPeople.Location = new System.Drawing.Point(529, 33);
            this.popupPeople.Name = "popupPeople";
            EditorButtonCollection editorButtonCollection8 = this.popupPeople.Properties.Buttons;
            EditorButton[] editorButtons8 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection8.AddRange(editorButtons8);
            this.popupPeople.Properties.PopupControl = this.popPeople;
            this.popupPeople.Size = new System.Drawing.Size(332, 20);
            this.popupPeople.TabIndex = 91;
            // 
            // popPeople
            // 
            this.popPeople.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.popPeople.Controls.Add(this.labelControl18);
            this.popPeople.Controls.Add(this.labelControl17);
            this.popPeople.Controls.Add(this.labelControl16);
            this.popPeople.Controls.Add(this.labelControl19);
            this.popPeople.Controls.Add(this.labelControl21);
            this.popPeople.Controls.Add(this.btnRaisedByEmail);
            this.popPeople.Controls.Add(this.btnRequestedByEmail);
            this.popPeople.Controls.Add(this.btnRaisedBySMS);
            this.popPeople.Controls.Add(this.btnRequestedBySMS);
            this.popPeople.Controls.Add(this.btnSuperEmail);
            this.popPeople.Controls.Add(this.btnTech2Email);
            this.popPeople.Controls.Add(this.btnAllocatedEmail);
            this.popPeople.Controls.Add(this.btnSuperSMS);
            this.popPeople.Controls.Add(this.btnTech2SMS);
            this.popPeople.Controls.Add(this.btnAllocatedSMS);
            this.popPeople.Controls.Add(this.xcb2ndTech);
            this.popPeople.Controls.Add(this.xcbSupervisor);
            this.popPeople.Controls.Add(this.xcbAllocated);
            this.popPeople.Controls.Add(this.xcbRequestedBy);
            this.popPeople.Controls.Add(this.xcbBookedInBy);
            this.popPeople.Location = new System.Drawing.Point(20, 59);
            this.popPeople.LookAndFeel.SkinName = "Metropolis";
            this.popPeople.LookAndFeel.UseDefaultLookAndFeel = false;
            this.popPeople.Name = "popPeople";
            this.popPeople.Size = new System.Drawing.Size(332, 128);
            this.popPeople.TabIndex = 97;
            // 
            // labelControl18
            // 
            this.labelControl18.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl18.Appearance.ForeColor = System.Drawing.Color.Black;
            this.labelControl18.Location = new System.Drawing.Point(8, 105);
            this.labelControl18.Name = "labelControl18";
            this.labelControl18.Size = new System.Drawing.Size(58, 13);
            this.labelControl18.TabIndex = 35;
            this.labelControl18.Text = "Supervisor: ";
            // 
            // labelControl17
            // 
            this.labelControl17.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl17.Appearance.ForeColor = System.Drawing.Color.Black;
            this.labelControl17.Location = new System.Drawing.Point(8, 81);
            this.labelControl17.Name = "labelControl17";
            this.labelControl17.Size = new System.Drawing.Size(51, 13);
            this.labelControl17.TabIndex = 33;
            this.labelControl17.Text = "2nd Tech: ";
            // 
            // labelControl16
            // 
            this.labelControl16.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl16.Appearance.ForeColor = System.Drawing.Color.Black;
            this.labelControl16.Location = new System.Drawing.Point(8, 57);
            this.labelControl16.Name = "labelControl16";
            this.labelControl16.Size = new System.Drawing.Size(48, 13);
            this.labelControl16.TabIndex = 32;
            this.labelControl16.Text = "1st Tech: ";
            // 
            // labelControl19
            // 
            this.labelControl19.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl19.Appearance.ForeColor = System.Drawing.Color.Red;
            this.labelControl19.Location = new System.Drawing.Point(8, 8);
            this.labelControl19.Name = "labelControl19";
            this.labelControl19.Size = new System.Drawing.Size(61, 13);
            this.labelControl19.TabIndex = 31;
            this.labelControl19.Text = "Raised By: ";
            // 
            // labelControl21
            // 
            this.labelControl21.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl21.Appearance.ForeColor = System.Drawing.Color.Black;
            this.labelControl21.Location = new System.Drawing.Point(8, 34);
            this.labelControl21.Name = "labelControl21";
            this.labelControl21.Size = new System.Drawing.Size(74, 13);
            this.labelControl21.TabIndex = 34;
            this.labelControl21.Text = "Requested By: ";
            // 
            // btnRaisedByEmail
            // 
            this.btnRaisedByEmail.Appearance.BackColor = System.Drawing.Color.Red;
            this.btnRaisedByEmail.Appearance.BackColor2 = System.Drawing.Color.Red;
            this.btnRaisedByEmail.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnRaisedByEmail.Appearance.Options.UseBackColor = true;
            this.btnRaisedByEmail.Enabled = false;
            this.btnRaisedByEmail.Image = global::NorlaVio.UserInterface.Properties.Resources.email;
            this.btnRaisedByEmail.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft;
            this.btnRaisedByEmail.Location = new System.Drawing.Point(304, 6);
            this.btnRaisedByEmail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnRaisedByEmail.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnRaisedByEmail.Name = "btnRaisedByEmail";
            this.btnRaisedByEmail.Size = new System.Drawing.Size(21, 19);
            toolTipTitleItem7.Text = "Email";
            toolTipItem7.LeftIndent = 6;
            toolTipItem7.Text = "Email Tech 1\r\n";
            superToolTip7.Items.Add(toolTipTitleItem7);
            superToolTip7.Items.Add(toolTipItem7);
            this.btnRaisedByEmail.SuperTip = superToolTip7;
            this.btnRaisedByEmail.TabIndex = 22;
            // 
            // btnRequestedByEmail
            // 
            this.btnRequestedByEmail.Appearance.BackColor = System.Drawing.Color.Red;
            this.btnRequestedByEmail.Appearance.BackColor2 = System.Drawing.Color.Red;
            this.btnRequestedByEmail.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnRequestedByEmail.Appearance.Options.UseBackColor = true;
            this.btnRequestedByEmail.Enabled = false;
            this.btnRequestedByEmail.Image = global::NorlaVio.UserInterface.Properties.Resources.email;
            this.btnRequestedByEmail.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft;
            this.btnRequestedByEmail.Location = new System.Drawing.Point(304, 31);
            this.btnRequestedByEmail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnRequestedByEmail.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnRequestedByEmail.Name = "btnRequestedByEmail";
            this.btnRequestedByEmail.Size = new System.Drawing.Size(21, 19);
            toolTipTitleItem8.Text = "Email";
            toolTipItem8.LeftIndent = 6;
            toolTipItem8.Text = "Email Tech 1\r\n";
            superToolTip8.Items.Add(toolTipTitleItem8);
            superToolTip8.Items.Add(toolTipItem8);
            this.btnRequestedByEmail.SuperTip = superToolTip8;
            this.btnRequestedByEmail.TabIndex = 24;
            // 
            // btnRaisedBySMS
            // 
            this.btnRaisedBySMS.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnRaisedBySMS.Enabled = false;
            this.btnRaisedBySMS.Image = global::NorlaVio.UserInterface.Properties.Resources.SMS_Small;
            this.btnRaisedBySMS.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnRaisedBySMS.Location = new System.Drawing.Point(268, 4);
            this.btnRaisedBySMS.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnRaisedBySMS.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnRaisedBySMS.Name = "btnRaisedBySMS";
            this.btnRaisedBySMS.Size = new System.Drawing.Size(30, 24);
            toolTipTitleItem9.Text = "SMS";
            toolTipItem9.LeftIndent = 6;
            toolTipItem9.Text = "Send SMS to Tech1";
            superToolTip9.Items.Add(toolTipTitleItem9);
            superToolTip9.Items.Add(toolTipItem9);
            this.btnRaisedBySMS.SuperTip = superToolTip9;
            this.btnRaisedBySMS.TabIndex = 21;
            // 
            // btnRequestedBySMS
            // 
            this.btnRequestedBySMS.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnRequestedBySMS.Enabled = false;
            this.btnRequestedBySMS.Image = global::NorlaVio.UserInterface.Properties.Resources.SMS_Small;
            this.btnRequestedBySMS.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnRequestedBySMS.Location = new System.Drawing.Point(268, 29);
            this.btnRequestedBySMS.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnRequestedBySMS.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnRequestedBySMS.Name = "btnRequestedBySMS";
            this.btnRequestedBySMS.Size = new System.Drawing.Size(30, 24);
            toolTipTitleItem10.Text = "SMS";
            toolTipItem10.LeftIndent = 6;
            toolTipItem10.Text = "Send SMS to Tech1";
            superToolTip10.Items.Add(toolTipTitleItem10);
            superToolTip10.Items.Add(toolTipItem10);
            this.btnRequestedBySMS.SuperTip = superToolTip10;
            this.btnRequestedBySMS.TabIndex = 23;
            // 
            // btnSuperEmail
            // 
            this.btnSuperEmail.Appearance.BackColor = System.Drawing.Color.Red;
            this.btnSuperEmail.Appearance.BackColor2 = System.Drawing.Color.Red;
            this.btnSuperEmail.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnSuperEmail.Appearance.Options.UseBackColor = true;
            this.btnSuperEmail.Enabled = false;
            this.btnSuperEmail.Image = global::NorlaVio.UserInterface.Properties.Resources.email;
            this.btnSuperEmail.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft;
            this.btnSuperEmail.Location = new System.Drawing.Point(304, 103);
            this.btnSuperEmail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnSuperEmail.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnSuperEmail.Name = "btnSuperEmail";
            this.btnSuperEmail.Size = new System.Drawing.Size(21, 19);
            toolTipTitleItem11.Text = "Email";
            toolTipItem11.LeftIndent = 6;
            toolTipItem11.Text = "Email Supervisor\r\n";
            superToolTip11.Items.Add(toolTipTitleItem11);
            superToolTip11.Items.Add(toolTipItem11);
            this.btnSuperEmail.SuperTip = superToolTip11;
            this.btnSuperEmail.TabIndex = 30;
            // 
            // btnTech2Email
            // 
            this.btnTech2Email.Appearance.BackColor = System.Drawing.Color.Red;
            this.btnTech2Email.Appearance.BackColor2 = System.Drawing.Color.Red;
            this.btnTech2Email.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnTech2Email.Appearance.Options.UseBackColor = true;
            this.btnTech2Email.Enabled = false;
            this.btnTech2Email.Image = global::NorlaVio.UserInterface.Properties.Resources.email;
            this.btnTech2Email.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft;
            this.btnTech2Email.Location = new System.Drawing.Point(304, 79);
            this.btnTech2Email.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnTech2Email.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnTech2Email.Name = "btnTech2Email";
            this.btnTech2Email.Size = new System.Drawing.Size(21, 19);
            toolTipTitleItem12.Text = "Email";
            toolTipItem12.LeftIndent = 6;
            toolTipItem12.Text = "Email Tech 2";
            superToolTip12.Items.Add(toolTipTitleItem12);
            superToolTip12.Items.Add(toolTipItem12);
            this.btnTech2Email.SuperTip = superToolTip12;
            this.btnTech2Email.TabIndex = 28;
            // 
            // btnAllocatedEmail
            // 
            this.btnAllocatedEmail.Appearance.BackColor = System.Drawing.Color.Red;
            this.btnAllocatedEmail.Appearance.BackColor2 = System.Drawing.Color.Red;
            this.btnAllocatedEmail.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnAllocatedEmail.Appearance.Options.UseBackColor = true;
            this.btnAllocatedEmail.Enabled = false;
            this.btnAllocatedEmail.Image = global::NorlaVio.UserInterface.Properties.Resources.email;
            this.btnAllocatedEmail.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft;
            this.btnAllocatedEmail.Location = new System.Drawing.Point(304, 55);
            this.btnAllocatedEmail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnAllocatedEmail.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnAllocatedEmail.Name = "btnAllocatedEmail";
            this.btnAllocatedEmail.Size = new System.Drawing.Size(21, 19);
            toolTipTitleItem13.Text = "Email";
            toolTipItem13.LeftIndent = 6;
            toolTipItem13.Text = "Email Tech 1\r\n";
            superToolTip13.Items.Add(toolTipTitleItem13);
            superToolTip13.Items.Add(toolTipItem13);
            this.btnAllocatedEmail.SuperTip = superToolTip13;
            this.btnAllocatedEmail.TabIndex = 26;
            // 
            // btnSuperSMS
            // 
            this.btnSuperSMS.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnSuperSMS.Enabled = false;
            this.btnSuperSMS.Image = global::NorlaVio.UserInterface.Properties.Resources.SMS_Small;
            this.btnSuperSMS.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnSuperSMS.Location = new System.Drawing.Point(268, 102);
            this.btnSuperSMS.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnSuperSMS.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnSuperSMS.Name = "btnSuperSMS";
            this.btnSuperSMS.Size = new System.Drawing.Size(30, 22);
            toolTipTitleItem14.Text = "SMS";
            toolTipItem14.LeftIndent = 6;
            toolTipItem14.Text = "Send SMS to Supervisor";
            superToolTip14.Items.Add(toolTipTitleItem14);
            superToolTip14.Items.Add(toolTipItem14);
            this.btnSuperSMS.SuperTip = superToolTip14;
            this.btnSuperSMS.TabIndex = 29;
            // 
            // btnTech2SMS
            // 
            this.btnTech2SMS.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnTech2SMS.Enabled = false;
            this.btnTech2SMS.Image = global::NorlaVio.UserInterface.Properties.Resources.SMS_Small;
            this.btnTech2SMS.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnTech2SMS.Location = new System.Drawing.Point(268, 77);
            this.btnTech2SMS.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnTech2SMS.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnTech2SMS.Name = "btnTech2SMS";
            this.btnTech2SMS.Size = new System.Drawing.Size(30, 24);
            toolTipTitleItem15.Text = "SMS";
            toolTipItem15.LeftIndent = 6;
            toolTipItem15.Text = "Send SMS to Tech 2\r\n";
            superToolTip15.Items.Add(toolTipTitleItem15);
            superToolTip15.Items.Add(toolTipItem15);
            this.btnTech2SMS.SuperTip = superToolTip15;
            this.btnTech2SMS.TabIndex = 27;
            // 
            // btnAllocatedSMS
            // 
            this.btnAllocatedSMS.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnAllocatedSMS.Enabled = false;
            this.btnAllocatedSMS.Image = global::NorlaVio.UserInterface.Properties.Resources.SMS_Small;
            this.btnAllocatedSMS.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnAllocatedSMS.Location = new System.Drawing.Point(268, 53);
            this.btnAllocatedSMS.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnAllocatedSMS.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnAllocatedSMS.Name = "btnAllocatedSMS";
            this.btnAllocatedSMS.Size = new System.Drawing.Size(30, 24);
            toolTipTitleItem16.Text = "SMS";
            toolTipItem16.LeftIndent = 6;
            toolTipItem16.Text = "Send SMS to Tech1";
            superToolTip16.Items.Add(toolTipTitleItem16);
            superToolTip16.Items.Add(toolTipItem16);
            this.btnAllocatedSMS.SuperTip = superToolTip16;
            this.btnAllocatedSMS.TabIndex = 25;
            // 
            // xcb2ndTech
            // 
            this.xcb2ndTech.Location = new System.Drawing.Point(88, 78);
            this.xcb2ndTech.Name = "xcb2ndTech";
            this.xcb2ndTech.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcb2ndTech.Properties.AppearanceFocused.Options.UseBackColor = true;
            EditorButtonCollection editorButtonCollection13 = this.xcb2ndTech.Properties.Buttons;
            EditorButton[] editorButtons13 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection13.AddRange(editorButtons13);
            LookUpColumnInfoCollection lookUpColumnInfoCollection13 = this.xcb2ndTech.Properties.Columns;
            LookUpColumnInfo[] lookUpColumnInfos13 = new LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpCode", "Emp Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", 200, "Name"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpID", "Emp ID", 75, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Active", "Active", 36, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Near)};
            lookUpColumnInfoCollection13.AddRange(lookUpColumnInfos13);
            this.xcb2ndTech.Properties.DisplayMember = "AKA";
            this.xcb2ndTech.Properties.DropDownRows = 10;
            this.xcb2ndTech.Properties.NullText = "";
            this.xcb2ndTech.Properties.PopupWidth = 550;
            this.xcb2ndTech.Properties.ReadOnly = true;
            this.xcb2ndTech.Properties.ValueMember = "ID";
            this.xcb2ndTech.Size = new System.Drawing.Size(174, 20);
            toolTipTitleItem17.Text = "2nd Tech.\r\n";
            toolTipItem17.LeftIndent = 6;
            toolTipItem17.Text = "Pick from list.\r\nThis field records which employee/contractor has been allocated" +
                " this work order as an assistant or backup.";
            superToolTip17.Items.Add(toolTipTitleItem17);
            superToolTip17.Items.Add(toolTipItem17);
            this.xcb2ndTech.SuperTip = superToolTip17;
            this.xcb2ndTech.TabIndex = 19;
            // 
            // xcbSupervisor
            // 
            this.xcbSupervisor.Location = new System.Drawing.Point(88, 102);
            this.xcbSupervisor.Name = "xcbSupervisor";
            this.xcbSupervisor.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbSupervisor.Properties.AppearanceFocused.Options.UseBackColor = true;
            EditorButtonCollection editorButtonCollection14 = this.xcbSupervisor.Properties.Buttons;
            EditorButton[] editorButtons14 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection14.AddRange(editorButtons14);
            LookUpColumnInfoCollection lookUpColumnInfoCollection14 = this.xcbSupervisor.Properties.Columns;
            LookUpColumnInfo[] lookUpColumnInfos14 = new LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpCode", "EmpCode", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", 150, "Name"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FirstNames", "First Names", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Surname", "Surname", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpID", "Emp ID", 50, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far)};
            lookUpColumnInfoCollection14.AddRange(lookUpColumnInfos14);
            this.xcbSupervisor.Properties.DisplayMember = "AKA";
            this.xcbSupervisor.Properties.NullText = "";
            this.xcbSupervisor.Properties.PopupWidth = 550;
            this.xcbSupervisor.Properties.ReadOnly = true;
            this.xcbSupervisor.Properties.ValueMember = "ID";
            this.xcbSupervisor.Size = new System.Drawing.Size(174, 20);
            toolTipTitleItem18.Text = "Supervisor";
            toolTipItem18.LeftIndent = 6;
            toolTipItem18.Text = "Pick from list.\r\nThis field records which employee/contractor has been allocated" +
                " as the supervisor for this work order.";
            superToolTip18.Items.Add(toolTipTitleItem18);
            superToolTip18.Items.Add(toolTipItem18);
            this.xcbSupervisor.SuperTip = superToolTip18;
            this.xcbSupervisor.TabIndex = 20;
            // 
            // xcbAllocated
            // 
            this.xcbAllocated.Location = new System.Drawing.Point(88, 54);
            this.xcbAllocated.Name = "xcbAllocated";
            this.xcbAllocated.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbAllocated.Properties.AppearanceFocused.Options.UseBackColor = true;
            EditorButtonCollection editorButtonCollection15 = this.xcbAllocated.Properties.Buttons;
            EditorButton[] editorButtons15 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection15.AddRange(editorButtons15);
            LookUpColumnInfoCollection lookUpColumnInfoCollection15 = this.xcbAllocated.Properties.Columns;
            LookUpColumnInfo[] lookUpColumnInfos15 = new LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpCode", "Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", 200, "Name"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FirstNames", "First Names", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Surname", "Surname", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpID", "Emp ID", 75, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far)};
            lookUpColumnInfoCollection15.AddRange(lookUpColumnInfos15);
            this.xcbAllocated.Properties.DisplayMember = "AKA";
            this.xcbAllocated.Properties.DropDownRows = 10;
            this.xcbAllocated.Properties.NullText = "";
            this.xcbAllocated.Properties.PopupWidth = 550;
            this.xcbAllocated.Properties.ReadOnly = true;
            this.xcbAllocated.Properties.ValueMember = "ID";
            this.xcbAllocated.Size = new System.Drawing.Size(174, 20);
            toolTipTitleItem19.Text = "Allocated\r\n";
            toolTipItem19.LeftIndent = 6;
            toolTipItem19.Text = "Pick from list.\r\nThis field records which employee/contractor has been allocated" +
                " this work order.";
            superToolTip19.Items.Add(toolTipTitleItem19);
            superToolTip19.Items.Add(toolTipItem19);
            this.xcbAllocated.SuperTip = superToolTip19;
            this.xcbAllocated.TabIndex = 18;
            // 
            // xcbRequestedBy
            // 
            this.xcbRequestedBy.Location = new System.Drawing.Point(88, 30);
            this.xcbRequestedBy.Name = "xcbRequestedBy";
            this.xcbRequestedBy.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbRequestedBy.Properties.AppearanceFocused.Options.UseBackColor = true;
            EditorButtonCollection editorButtonCollection16 = this.xcbRequestedBy.Properties.Buttons;
            EditorButton[] editorButtons16 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection16.AddRange(editorButtons16);
            LookUpColumnInfoCollection lookUpColumnInfoCollection16 = this.xcbRequestedBy.Properties.Columns;
            LookUpColumnInfo[] lookUpColumnInfos16 = new LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpCode", "Code", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", 150, "Name"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FirstNames", "First Names", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Surname", "Surname", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpID", "Emp ID", 50, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far)};
            lookUpColumnInfoCollection16.AddRange(lookUpColumnInfos16);
            this.xcbRequestedBy.Properties.DisplayMember = "AKA";
            this.xcbRequestedBy.Properties.DropDownRows = 10;
            this.xcbRequestedBy.Properties.NullText = "";
            this.xcbRequestedBy.Properties.PopupWidth = 550;
            this.xcbRequestedBy.Properties.ReadOnly = true;
            this.xcbRequestedBy.Properties.ValueMember = "ID";
            this.xcbRequestedBy.Size = new System.Drawing.Size(174, 20);
            toolTipTitleItem20.Text = "Created By\r\n";
            toolTipItem20.LeftIndent = 6;
            toolTipItem20.Text = "Pick from list.\r\nThis field records who created the details of this work order. " +
                "";
            superToolTip20.Items.Add(toolTipTitleItem20);
            superToolTip20.Items.Add(toolTipItem20);
            this.xcbRequestedBy.SuperTip = superToolTip20;
            this.xcbRequestedBy.TabIndex = 17;
            // 
            // xcbBookedInBy
            // 
            this.xcbBookedInBy.Location = new System.Drawing.Point(88, 5);
            this.xcbBookedInBy.Name = "xcbBookedInBy";
            this.xcbBookedInBy.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbBookedInBy.Properties.AppearanceFocused.Options.UseBackColor = true;
            EditorButtonCollection editorButtonCollection17 = this.xcbBookedInBy.Properties.Buttons;
            EditorButton[] editorButtons17 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection17.AddRange(editorButtons17);
            LookUpColumnInfoCollection lookUpColumnInfoCollection17 = this.xcbBookedInBy.Properties.Columns;
            LookUpColumnInfo[] lookUpColumnInfos17 = new LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpCode", "Code", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", 150, "Name"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FirstNames", "First Names", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Surname", "Surname", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpID", "Emp ID", 50, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far)};
            lookUpColumnInfoCollection17.AddRange(lookUpColumnInfos17);
            this.xcbBookedInBy.Properties.DisplayMember = "AKA";
            this.xcbBookedInBy.Properties.DropDownRows = 10;
            this.xcbBookedInBy.Properties.NullText = "";
            this.xcbBookedInBy.Properties.PopupWidth = 550;
            this.xcbBookedInBy.Properties.ReadOnly = true;
            this.xcbBookedInBy.Properties.ValueMember = "ID";
            this.xcbBookedInBy.Size = new System.Drawing.Size(174, 20);
            toolTipTitleItem21.Text = "Created By\r\n";
            toolTipItem21.LeftIndent = 6;
            toolTipItem21.Text = "Pick from list.\r\nThis field records who created the details of this work order. " +
                "";
            superToolTip21.Items.Add(toolTipTitleItem21);
            superToolTip21.Items.Add(toolTipItem21);
            this.xcbBookedInBy.SuperTip = superToolTip21;
            this.xcbBookedInBy.TabIndex = 16;
            // 
            // popupDates
            // 
            this.popupDates.EditValue = "Dates";
            this.popupDates.Location = new System.Drawing.Point(20, 33);
            this.popupDates.Name = "popupDates";
            EditorButtonCollection editorButtonCollection18 = this.popupDates.Properties.Buttons;
            EditorButton[] editorButtons18 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection18.AddRange(editorButtons18);
            this.popupDates.Properties.PopupControl = this.popDates;
            this.popupDates.Size = new System.Drawing.Size(189, 20);
            this.popupDates.TabIndex = 90;
            // 
            // popDates
            // 
            this.popDates.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.popDates.Controls.Add(this.lbldtePickedUp);
            this.popDates.Controls.Add(this.timePickedUp);
            this.popDates.Controls.Add(this.dtePickedUp);
            this.popDates.Controls.Add(this.lbldteCompleted);
            this.popDates.Controls.Add(this.lbldteApproved);
            this.popDates.Controls.Add(this.lbldteQuoted);
            this.popDates.Controls.Add(this.lbldteEquipIn);
            this.popDates.Controls.Add(this.timeJobCompleted);
            this.popDates.Controls.Add(this.timeApproved);
            this.popDates.Controls.Add(this.timeEquipIn);
            this.popDates.Controls.Add(this.dteJobCompleted);
            this.popDates.Controls.Add(this.timeQuoted);
            this.popDates.Controls.Add(this.dteApproved);
            this.popDates.Controls.Add(this.dteEquipIn);
            this.popDates.Controls.Add(this.dteQuoted);
            this.popDates.Controls.Add(this.lbldteJobIn);
            this.popDates.Controls.Add(this.timeJobIn);
            this.popDates.Controls.Add(this.dteJobIn);
            this.popDates.Controls.Add(this.lbldteInvoiced);
            this.popDates.Controls.Add(this.lbldteRepaired);
            this.popDates.Controls.Add(this.lbldteJobDue);
            this.popDates.Controls.Add(this.timeInvoiced);
            this.popDates.Controls.Add(this.timeJobDue);
            this.popDates.Controls.Add(this.timeRepaired);
            this.popDates.Controls.Add(this.dteInvoiced);
            this.popDates.Controls.Add(this.dteJobDue);
            this.popDates.Controls.Add(this.dteRepaired);
            this.popDates.Controls.Add(this.lbldteActivity);
            this.popDates.Controls.Add(this.timeActivity);
            this.popDates.Controls.Add(this.dteActivity);
            this.popDates.Location = new System.Drawing.Point(569, 196);
            this.popDates.LookAndFeel.SkinName = "Metropolis";
            this.popDates.LookAndFeel.UseDefaultLookAndFeel = false;
            this.popDates.Name = "popDates";
            this.popDates.Size = new System.Drawing.Size(236, 218);
            this.popDates.TabIndex = 95;
            // 
            // lbldtePickedUp
            // 
            this.lbldtePickedUp.Location = new System.Drawing.Point(23, 151);
            this.lbldtePickedUp.Name = "lbldtePickedUp";
            this.lbldtePickedUp.Size = new System.Drawing.Size(53, 13);
            this.lbldtePickedUp.TabIndex = 89;
            this.lbldtePickedUp.Text = "Picked Up: ";
            // 
            // timePickedUp
            // 
            this.timePickedUp.EditValue = new System.DateTime(2005, 8, 5, 0, 0, 0, 0);
            this.timePickedUp.Location = new System.Drawing.Point(162, 148);
            this.timePickedUp.Name = "timePickedUp";
            EditorButtonCollection editorButtonCollection19 = this.timePickedUp.Properties.Buttons;
            EditorButton[] editorButtons19 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection19.AddRange(editorButtons19);
            this.timePickedUp.Properties.DisplayFormat.FormatString = "t";
            this.timePickedUp.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timePickedUp.Properties.EditFormat.FormatString = "t";
            this.timePickedUp.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timePickedUp.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.timePickedUp.Properties.Mask.EditMask = "t";
            this.timePickedUp.Properties.ReadOnly = true;
            this.timePickedUp.Size = new System.Drawing.Size(68, 20);
            this.timePickedUp.TabIndex = 73;
            // 
            // dtePickedUp
            // 
            this.dtePickedUp.EditValue = new System.DateTime(((long)(0)));
            this.dtePickedUp.Location = new System.Drawing.Point(81, 148);
            this.dtePickedUp.Name = "dtePickedUp";
            EditorButtonCollection editorButtonCollection20 = this.dtePickedUp.Properties.Buttons;
            EditorButton[] editorButtons20 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection20.AddRange(editorButtons20);
            this.dtePickedUp.Properties.ReadOnly = true;
            EditorButtonCollection editorButtonCollection21 = this.dtePickedUp.Properties.VistaTimeProperties.Buttons;
            EditorButton[] editorButtons21 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection21.AddRange(editorButtons21);
            this.dtePickedUp.Size = new System.Drawing.Size(79, 20);
            this.dtePickedUp.TabIndex = 72;
            this.dtePickedUp.ToolTip = "Date and Time the equipment for this job was collected by the customer.";
            // 
            // lbldteCompleted
            // 
            this.lbldteCompleted.Location = new System.Drawing.Point(18, 197);
            this.lbldteCompleted.Name = "lbldteCompleted";
            this.lbldteCompleted.Size = new System.Drawing.Size(58, 13);
            this.lbldteCompleted.TabIndex = 87;
            this.lbldteCompleted.Text = "Completed: ";
            // 
            // lbldteApproved
            // 
            this.lbldteApproved.Location = new System.Drawing.Point(22, 80);
            this.lbldteApproved.Name = "lbldteApproved";
            this.lbldteApproved.Size = new System.Drawing.Size(54, 13);
            this.lbldteApproved.TabIndex = 86;
            this.lbldteApproved.Text = "Approved: ";
            // 
            // lbldteQuoted
            // 
            this.lbldteQuoted.Location = new System.Drawing.Point(33, 56);
            this.lbldteQuoted.Name = "lbldteQuoted";
            this.lbldteQuoted.Size = new System.Drawing.Size(43, 13);
            this.lbldteQuoted.TabIndex = 88;
            this.lbldteQuoted.Text = "Quoted: ";
            // 
            // lbldteEquipIn
            // 
            this.lbldteEquipIn.Location = new System.Drawing.Point(6, 32);
            this.lbldteEquipIn.Name = "lbldteEquipIn";
            this.lbldteEquipIn.Size = new System.Drawing.Size(70, 13);
            this.lbldteEquipIn.TabIndex = 85;
            this.lbldteEquipIn.Text = "Equipment In: ";
            // 
            // timeJobCompleted
            // 
            this.timeJobCompleted.EditValue = new System.DateTime(2005, 8, 5, 0, 0, 0, 0);
            this.timeJobCompleted.Location = new System.Drawing.Point(162, 194);
            this.timeJobCompleted.Name = "timeJobCompleted";
            EditorButtonCollection editorButtonCollection22 = this.timeJobCompleted.Properties.Buttons;
            EditorButton[] editorButtons22 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection22.AddRange(editorButtons22);
            this.timeJobCompleted.Properties.DisplayFormat.FormatString = "t";
            this.timeJobCompleted.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeJobCompleted.Properties.EditFormat.FormatString = "t";
            this.timeJobCompleted.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeJobCompleted.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.timeJobCompleted.Properties.Mask.EditMask = "t";
            this.timeJobCompleted.Properties.ReadOnly = true;
            this.timeJobCompleted.Size = new System.Drawing.Size(68, 20);
            this.timeJobCompleted.TabIndex = 78;
            // 
            // timeApproved
            // 
            this.timeApproved.EditValue = new System.DateTime(2005, 8, 5, 0, 0, 0, 0);
            this.timeApproved.Location = new System.Drawing.Point(162, 77);
            this.timeApproved.Name = "timeApproved";
            EditorButtonCollection editorButtonCollection23 = this.timeApproved.Properties.Buttons;
            EditorButton[] editorButtons23 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection23.AddRange(editorButtons23);
            this.timeApproved.Properties.DisplayFormat.FormatString = "t";
            this.timeApproved.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeApproved.Properties.EditFormat.FormatString = "t";
            this.timeApproved.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeApproved.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.timeApproved.Properties.Mask.EditMask = "t";
            this.timeApproved.Properties.ReadOnly = true;
            this.timeApproved.Size = new System.Drawing.Size(68, 20);
            this.timeApproved.TabIndex = 67;
            // 
            // timeEquipIn
            // 
            this.timeEquipIn.EditValue = new System.DateTime(2005, 8, 5, 0, 0, 0, 0);
            this.timeEquipIn.Location = new System.Drawing.Point(162, 29);
            this.timeEquipIn.Name = "timeEquipIn";
            EditorButtonCollection editorButtonCollection24 = this.timeEquipIn.Properties.Buttons;
            EditorButton[] editorButtons24 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection24.AddRange(editorButtons24);
            this.timeEquipIn.Properties.DisplayFormat.FormatString = "t";
            this.timeEquipIn.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeEquipIn.Properties.EditFormat.FormatString = "t";
            this.timeEquipIn.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeEquipIn.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.timeEquipIn.Properties.Mask.EditMask = "t";
            this.timeEquipIn.Properties.ReadOnly = true;
            this.timeEquipIn.Size = new System.Drawing.Size(68, 20);
            this.timeEquipIn.TabIndex = 63;
            // 
            // dteJobCompleted
            // 
            this.dteJobCompleted.EditValue = new System.DateTime(((long)(0)));
            this.dteJobCompleted.Location = new System.Drawing.Point(81, 194);
            this.dteJobCompleted.Name = "dteJobCompleted";
            EditorButtonCollection editorButtonCollection25 = this.dteJobCompleted.Properties.Buttons;
            EditorButton[] editorButtons25 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection25.AddRange(editorButtons25);
            this.dteJobCompleted.Properties.ReadOnly = true;
            EditorButtonCollection editorButtonCollection26 = this.dteJobCompleted.Properties.VistaTimeProperties.Buttons;
            EditorButton[] editorButtons26 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection26.AddRange(editorButtons26);
            this.dteJobCompleted.Size = new System.Drawing.Size(79, 20);
            this.dteJobCompleted.TabIndex = 77;
            this.dteJobCompleted.ToolTip = "Date and Time this job was completed (including invocing if required).";
            // 
            // timeQuoted
            // 
            this.timeQuoted.EditValue = new System.DateTime(2005, 8, 5, 0, 0, 0, 0);
            this.timeQuoted.Location = new System.Drawing.Point(162, 53);
            this.timeQuoted.Name = "timeQuoted";
            EditorButtonCollection editorButtonCollection27 = this.timeQuoted.Properties.Buttons;
            EditorButton[] editorButtons27 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection27.AddRange(editorButtons27);
            this.timeQuoted.Properties.DisplayFormat.FormatString = "t";
            this.timeQuoted.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeQuoted.Properties.EditFormat.FormatString = "t";
            this.timeQuoted.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeQuoted.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.timeQuoted.Properties.Mask.EditMask = "t";
            this.timeQuoted.Properties.ReadOnly = true;
            this.timeQuoted.Size = new System.Drawing.Size(68, 20);
            this.timeQuoted.TabIndex = 65;
            // 
            // dteApproved
            // 
            this.dteApproved.EditValue = new System.DateTime(((long)(0)));
            this.dteApproved.Location = new System.Drawing.Point(81, 77);
            this.dteApproved.Name = "dteApproved";
            EditorButtonCollection editorButtonCollection28 = this.dteApproved.Properties.Buttons;
            EditorButton[] editorButtons28 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection28.AddRange(editorButtons28);
            this.dteApproved.Properties.ReadOnly = true;
            EditorButtonCollection editorButtonCollection29 = this.dteApproved.Properties.VistaTimeProperties.Buttons;
            EditorButton[] editorButtons29 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection29.AddRange(editorButtons29);
            this.dteApproved.Size = new System.Drawing.Size(79, 20);
            this.dteApproved.TabIndex = 66;
            this.dteApproved.ToolTip = "Date and Time this job was approved";
            // 
            // dteEquipIn
            // 
            this.dteEquipIn.EditValue = new System.DateTime(((long)(0)));
            this.dteEquipIn.Location = new System.Drawing.Point(81, 29);
            this.dteEquipIn.Name = "dteEquipIn";
            EditorButtonCollection editorButtonCollection30 = this.dteEquipIn.Properties.Buttons;
            EditorButton[] editorButtons30 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection30.AddRange(editorButtons30);
            this.dteEquipIn.Properties.ReadOnly = true;
            EditorButtonCollection editorButtonCollection31 = this.dteEquipIn.Properties.VistaTimeProperties.Buttons;
            EditorButton[] editorButtons31 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection31.AddRange(editorButtons31);
            this.dteEquipIn.Size = new System.Drawing.Size(79, 20);
            this.dteEquipIn.TabIndex = 62;
            this.dteEquipIn.ToolTip = "Date and Time the equipment was available.";
            // 
            // dteQuoted
            // 
            this.dteQuoted.EditValue = new System.DateTime(((long)(0)));
            this.dteQuoted.Location = new System.Drawing.Point(81, 53);
            this.dteQuoted.Name = "dteQuoted";
            EditorButtonCollection editorButtonCollection32 = this.dteQuoted.Properties.Buttons;
            EditorButton[] editorButtons32 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection32.AddRange(editorButtons32);
            this.dteQuoted.Properties.ReadOnly = true;
            EditorButtonCollection editorButtonCollection33 = this.dteQuoted.Properties.VistaTimeProperties.Buttons;
            EditorButton[] editorButtons33 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection33.AddRange(editorButtons33);
            this.dteQuoted.Size = new System.Drawing.Size(79, 20);
            this.dteQuoted.TabIndex = 64;
            this.dteQuoted.ToolTip = "Date and Time this job was quoted";
            // 
            // lbldteJobIn
            // 
            this.lbldteJobIn.Location = new System.Drawing.Point(39, 9);
            this.lbldteJobIn.Name = "lbldteJobIn";
            this.lbldteJobIn.Size = new System.Drawing.Size(37, 13);
            this.lbldteJobIn.TabIndex = 84;
            this.lbldteJobIn.Text = "Job In: ";
            // 
            // timeJobIn
            // 
            this.timeJobIn.EditValue = new System.DateTime(2005, 8, 5, 0, 0, 0, 0);
            this.timeJobIn.Location = new System.Drawing.Point(162, 6);
            this.timeJobIn.Name = "timeJobIn";
            EditorButtonCollection editorButtonCollection34 = this.timeJobIn.Properties.Buttons;
            EditorButton[] editorButtons34 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection34.AddRange(editorButtons34);
            this.timeJobIn.Properties.DisplayFormat.FormatString = "t";
            this.timeJobIn.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeJobIn.Properties.EditFormat.FormatString = "t";
            this.timeJobIn.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeJobIn.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.timeJobIn.Properties.Mask.EditMask = "t";
            this.timeJobIn.Properties.ReadOnly = true;
            this.timeJobIn.Size = new System.Drawing.Size(68, 20);
            this.timeJobIn.TabIndex = 61;
            // 
            // dteJobIn
            // 
            this.dteJobIn.EditValue = new System.DateTime(((long)(0)));
            this.dteJobIn.Location = new System.Drawing.Point(81, 6);
            this.dteJobIn.Name = "dteJobIn";
            EditorButtonCollection editorButtonCollection35 = this.dteJobIn.Properties.Buttons;
            EditorButton[] editorButtons35 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection35.AddRange(editorButtons35);
            this.dteJobIn.Properties.ReadOnly = true;
            EditorButtonCollection editorButtonCollection36 = this.dteJobIn.Properties.VistaTimeProperties.Buttons;
            EditorButton[] editorButtons36 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection36.AddRange(editorButtons36);
            this.dteJobIn.Size = new System.Drawing.Size(79, 20);
            this.dteJobIn.TabIndex = 60;
            this.dteJobIn.ToolTip = "Date and Time this job was received";
            // 
            // lbldteInvoiced
            // 
            this.lbldteInvoiced.Location = new System.Drawing.Point(29, 174);
            this.lbldteInvoiced.Name = "lbldteInvoiced";
            this.lbldteInvoiced.Size = new System.Drawing.Size(48, 13);
            this.lbldteInvoiced.TabIndex = 82;
            this.lbldteInvoiced.Text = "Invoiced: ";
            // 
            // lbldteRepaired
            // 
            this.lbldteRepaired.Location = new System.Drawing.Point(19, 128);
            this.lbldteRepaired.Name = "lbldteRepaired";
            this.lbldteRepaired.Size = new System.Drawing.Size(50, 13);
            this.lbldteRepaired.TabIndex = 83;
            this.lbldteRepaired.Text = "Repaired: ";
            // 
            // lbldteJobDue
            // 
            this.lbldteJobDue.Location = new System.Drawing.Point(31, 104);
            this.lbldteJobDue.Name = "lbldteJobDue";
            this.lbldteJobDue.Size = new System.Drawing.Size(46, 13);
            this.lbldteJobDue.TabIndex = 81;
            this.lbldteJobDue.Text = "Job Due: ";
            // 
            // timeInvoiced
            // 
            this.timeInvoiced.EditValue = new System.DateTime(2005, 8, 5, 0, 0, 0, 0);
            this.timeInvoiced.Location = new System.Drawing.Point(162, 171);
            this.timeInvoiced.Name = "timeInvoiced";
            EditorButtonCollection editorButtonCollection37 = this.timeInvoiced.Properties.Buttons;
            EditorButton[] editorButtons37 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection37.AddRange(editorButtons37);
            this.timeInvoiced.Properties.DisplayFormat.FormatString = "t";
            this.timeInvoiced.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeInvoiced.Properties.EditFormat.FormatString = "t";
            this.timeInvoiced.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeInvoiced.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.timeInvoiced.Properties.Mask.EditMask = "t";
            this.timeInvoiced.Properties.ReadOnly = true;
            this.timeInvoiced.Size = new System.Drawing.Size(68, 20);
            this.timeInvoiced.TabIndex = 76;
            // 
            // timeJobDue
            // 
            this.timeJobDue.EditValue = new System.DateTime(2005, 8, 5, 0, 0, 0, 0);
            this.timeJobDue.Location = new System.Drawing.Point(162, 101);
            this.timeJobDue.Name = "timeJobDue";
            EditorButtonCollection editorButtonCollection38 = this.timeJobDue.Properties.Buttons;
            EditorButton[] editorButtons38 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection38.AddRange(editorButtons38);
            this.timeJobDue.Properties.DisplayFormat.FormatString = "t";
            this.timeJobDue.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeJobDue.Properties.EditFormat.FormatString = "t";
            this.timeJobDue.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeJobDue.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.timeJobDue.Properties.Mask.EditMask = "t";
            this.timeJobDue.Properties.ReadOnly = true;
            this.timeJobDue.Size = new System.Drawing.Size(68, 20);
            this.timeJobDue.TabIndex = 69;
            // 
            // timeRepaired
            // 
            this.timeRepaired.EditValue = new System.DateTime(2005, 8, 5, 0, 0, 0, 0);
            this.timeRepaired.Location = new System.Drawing.Point(162, 125);
            this.timeRepaired.Name = "timeRepaired";
            EditorButtonCollection editorButtonCollection39 = this.timeRepaired.Properties.Buttons;
            EditorButton[] editorButtons39 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection39.AddRange(editorButtons39);
            this.timeRepaired.Properties.DisplayFormat.FormatString = "t";
            this.timeRepaired.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeRepaired.Properties.EditFormat.FormatString = "t";
            this.timeRepaired.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeRepaired.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.timeRepaired.Properties.Mask.EditMask = "t";
            this.timeRepaired.Properties.ReadOnly = true;
            this.timeRepaired.Size = new System.Drawing.Size(68, 20);
            this.timeRepaired.TabIndex = 71;
            // 
            // dteInvoiced
            // 
            this.dteInvoiced.EditValue = new System.DateTime(((long)(0)));
            this.dteInvoiced.Location = new System.Drawing.Point(81, 171);
            this.dteInvoiced.Name = "dteInvoiced";
            EditorButtonCollection editorButtonCollection40 = this.dteInvoiced.Properties.Buttons;
            EditorButton[] editorButtons40 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection40.AddRange(editorButtons40);
            this.dteInvoiced.Properties.ReadOnly = true;
            EditorButtonCollection editorButtonCollection41 = this.dteInvoiced.Properties.VistaTimeProperties.Buttons;
            EditorButton[] editorButtons41 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection41.AddRange(editorButtons41);
            this.dteInvoiced.Size = new System.Drawing.Size(79, 20);
            this.dteInvoiced.TabIndex = 74;
            this.dteInvoiced.ToolTip = "Date and Time this job was invoiced";
            // 
            // dteJobDue
            // 
            this.dteJobDue.EditValue = new System.DateTime(((long)(0)));
            this.dteJobDue.Location = new System.Drawing.Point(81, 101);
            this.dteJobDue.Name = "dteJobDue";
            EditorButtonCollection editorButtonCollection42 = this.dteJobDue.Properties.Buttons;
            EditorButton[] editorButtons42 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection42.AddRange(editorButtons42);
            this.dteJobDue.Properties.ReadOnly = true;
            EditorButtonCollection editorButtonCollection43 = this.dteJobDue.Properties.VistaTimeProperties.Buttons;
            EditorButton[] editorButtons43 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection43.AddRange(editorButtons43);
            this.dteJobDue.Size = new System.Drawing.Size(79, 20);
            this.dteJobDue.TabIndex = 68;
            this.dteJobDue.ToolTip = "Date and Time this job is due";
            // 
            // dteRepaired
            // 
            this.dteRepaired.EditValue = new System.DateTime(((long)(0)));
            this.dteRepaired.Location = new System.Drawing.Point(81, 125);
            this.dteRepaired.Name = "dteRepaired";
            EditorButtonCollection editorButtonCollection44 = this.dteRepaired.Properties.Buttons;
            EditorButton[] editorButtons44 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection44.AddRange(editorButtons44);
            this.dteRepaired.Properties.ReadOnly = true;
            EditorButtonCollection editorButtonCollection45 = this.dteRepaired.Properties.VistaTimeProperties.Buttons;
            EditorButton[] editorButtons45 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection45.AddRange(editorButtons45);
            this.dteRepaired.Size = new System.Drawing.Size(79, 20);
            this.dteRepaired.TabIndex = 70;
            this.dteRepaired.ToolTip = "Date and Time this job was repaired/fixed.";
            // 
            // lbldteActivity
            // 
            this.lbldteActivity.Location = new System.Drawing.Point(6, 220);
            this.lbldteActivity.Name = "lbldteActivity";
            this.lbldteActivity.Size = new System.Drawing.Size(69, 13);
            this.lbldteActivity.TabIndex = 75;
            this.lbldteActivity.Text = "Activity Date: ";
            // 
            // timeActivity
            // 
            this.timeActivity.EditValue = new System.DateTime(2005, 8, 5, 0, 0, 0, 0);
            this.timeActivity.Location = new System.Drawing.Point(162, 217);
            this.timeActivity.Name = "timeActivity";
            EditorButtonCollection editorButtonCollection46 = this.timeActivity.Properties.Buttons;
            EditorButton[] editorButtons46 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection46.AddRange(editorButtons46);
            this.timeActivity.Properties.DisplayFormat.FormatString = "t";
            this.timeActivity.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeActivity.Properties.EditFormat.FormatString = "t";
            this.timeActivity.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeActivity.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.timeActivity.Properties.Mask.EditMask = "t";
            this.timeActivity.Properties.ReadOnly = true;
            this.timeActivity.Size = new System.Drawing.Size(68, 20);
            this.timeActivity.TabIndex = 80;
            // 
            // dteActivity
            // 
            this.dteActivity.EditValue = new System.DateTime(((long)(0)));
            this.dteActivity.Location = new System.Drawing.Point(81, 217);
            this.dteActivity.Name = "dteActivity";
            EditorButtonCollection editorButtonCollection47 = this.dteActivity.Properties.Buttons;
            EditorButton[] editorButtons47 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection47.AddRange(editorButtons47);
            this.dteActivity.Properties.ReadOnly = true;
            EditorButtonCollection editorButtonCollection48 = this.dteActivity.Properties.VistaTimeProperties.Buttons;
            EditorButton[] editorButtons48 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection48.AddRange(editorButtons48);
            this.dteActivity.Size = new System.Drawing.Size(79, 20);
            this.dteActivity.TabIndex = 79;
            this.dteActivity.ToolTip = "Date and Time the current activity.";
            // 
            // popupCustomer
            // 
            this.popupCustomer.EditValue = "Customer";
            this.popupCustomer.Location = new System.Drawing.Point(20, 7);
            this.popupCustomer.Name = "popupCustomer";
            EditorButtonCollection editorButtonCollection49 = this.popupCustomer.Properties.Buttons;
            EditorButton[] editorButtons49 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection49.AddRange(editorButtons49);
            this.popupCustomer.Properties.PopupControl = this.popCustomer;
            this.popupCustomer.Size = new System.Drawing.Size(296, 20);
            this.popupCustomer.TabIndex = 87;
            // 
            // popCustomer
            // 
            this.popCustomer.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.popCustomer.Controls.Add(this.btnEmail);
            this.popCustomer.Controls.Add(this.btnCustomerSMS);
            this.popCustomer.Controls.Add(this.btnCustomerSkype);
            this.popCustomer.Controls.Add(this.btnCustomer);
            this.popCustomer.Controls.Add(this.memoAddress);
            this.popCustomer.Controls.Add(this.label18);
            this.popCustomer.Controls.Add(this.label19);
            this.popCustomer.Controls.Add(this.txtCustOrderNum);
            this.popCustomer.Controls.Add(this.txtCustomerContact);
            this.popCustomer.Controls.Add(this.label14);
            this.popCustomer.Controls.Add(this.xcbCustomer);
            this.popCustomer.Location = new System.Drawing.Point(108, 197);
            this.popCustomer.LookAndFeel.SkinName = "Metropolis";
            this.popCustomer.LookAndFeel.UseDefaultLookAndFeel = false;
            this.popCustomer.Name = "popCustomer";
            this.popCustomer.Size = new System.Drawing.Size(289, 146);
            this.popCustomer.TabIndex = 93;
            // 
            // btnEmail
            // 
            this.btnEmail.Appearance.BackColor = System.Drawing.Color.Red;
            this.btnEmail.Appearance.BackColor2 = System.Drawing.Color.Red;
            this.btnEmail.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnEmail.Appearance.Options.UseBackColor = true;
            this.btnEmail.Enabled = false;
            this.btnEmail.Image = global::NorlaVio.UserInterface.Properties.Resources.email;
            this.btnEmail.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnEmail.Location = new System.Drawing.Point(72, 3);
            this.btnEmail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnEmail.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnEmail.Name = "btnEmail";
            this.btnEmail.Size = new System.Drawing.Size(18, 23);
            toolTipTitleItem22.Text = "Email";
            toolTipItem22.LeftIndent = 6;
            toolTipItem22.Text = "Email this Customer";
            superToolTip22.Items.Add(toolTipTitleItem22);
            superToolTip22.Items.Add(toolTipItem22);
            this.btnEmail.SuperTip = superToolTip22;
            this.btnEmail.TabIndex = 78;
            // 
            // btnCustomerSMS
            // 
            this.btnCustomerSMS.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnCustomerSMS.Image = global::NorlaVio.UserInterface.Properties.Resources.SMS_Small;
            this.btnCustomerSMS.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnCustomerSMS.Location = new System.Drawing.Point(99, 3);
            this.btnCustomerSMS.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnCustomerSMS.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnCustomerSMS.Name = "btnCustomerSMS";
            this.btnCustomerSMS.Size = new System.Drawing.Size(33, 23);
            toolTipTitleItem23.Text = "SMS";
            toolTipItem23.LeftIndent = 6;
            toolTipItem23.Text = "Send SMS to Customer\r\n";
            superToolTip23.Items.Add(toolTipTitleItem23);
            superToolTip23.Items.Add(toolTipItem23);
            this.btnCustomerSMS.SuperTip = superToolTip23;
            this.btnCustomerSMS.TabIndex = 74;
            // 
            // btnCustomerSkype
            // 
            this.btnCustomerSkype.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnCustomerSkype.Enabled = false;
            this.btnCustomerSkype.Image = global::NorlaVio.UserInterface.Properties.Resources.Skype_Small;
            this.btnCustomerSkype.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnCustomerSkype.Location = new System.Drawing.Point(138, 3);
            this.btnCustomerSkype.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnCustomerSkype.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnCustomerSkype.Name = "btnCustomerSkype";
            this.btnCustomerSkype.Size = new System.Drawing.Size(25, 23);
            toolTipTitleItem24.Text = "Skype";
            toolTipItem24.LeftIndent = 6;
            toolTipItem24.Text = "Call this Customer on Skype";
            superToolTip24.Items.Add(toolTipTitleItem24);
            superToolTip24.Items.Add(toolTipItem24);
            this.btnCustomerSkype.SuperTip = superToolTip24;
            this.btnCustomerSkype.TabIndex = 73;
            // 
            // btnCustomer
            // 
            this.btnCustomer.Appearance.BackColor = System.Drawing.Color.PaleTurquoise;
            this.btnCustomer.Appearance.BackColor2 = System.Drawing.Color.MediumTurquoise;
            this.btnCustomer.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnCustomer.Appearance.Options.UseBackColor = true;
            this.btnCustomer.Location = new System.Drawing.Point(5, 3);
            this.btnCustomer.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            this.btnCustomer.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnCustomer.Name = "btnCustomer";
            this.btnCustomer.Size = new System.Drawing.Size(58, 23);
            this.btnCustomer.TabIndex = 72;
            this.btnCustomer.Text = "Customer";
            // 
            // memoAddress
            // 
            this.memoAddress.Location = new System.Drawing.Point(93, 53);
            this.memoAddress.Name = "memoAddress";
            this.memoAddress.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.memoAddress.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.memoAddress.Properties.ReadOnly = true;
            this.memoAddress.Size = new System.Drawing.Size(190, 46);
            this.memoAddress.TabIndex = 69;
            // 
            // label18
            // 
            this.label18.BackColor = System.Drawing.Color.Transparent;
            this.label18.Location = new System.Drawing.Point(16, 125);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(71, 19);
            this.label18.TabIndex = 76;
            this.label18.Text = "Order #: ";
            this.label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label19
            // 
            this.label19.BackColor = System.Drawing.Color.Transparent;
            this.label19.Location = new System.Drawing.Point(18, 103);
            this.label19.Name = "label19";
            this.label19.Size = new System.Drawing.Size(71, 19);
            this.label19.TabIndex = 77;
            this.label19.Text = "Site Contact: ";
            this.label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtCustOrderNum
            // 
            this.txtCustOrderNum.EditValue = "";
            this.txtCustOrderNum.Location = new System.Drawing.Point(93, 123);
            this.txtCustOrderNum.Name = "txtCustOrderNum";
            this.txtCustOrderNum.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtCustOrderNum.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtCustOrderNum.Properties.ReadOnly = true;
            this.txtCustOrderNum.Size = new System.Drawing.Size(190, 20);
            this.txtCustOrderNum.TabIndex = 71;
            // 
            // txtCustomerContact
            // 
            this.txtCustomerContact.EditValue = "";
            this.txtCustomerContact.Location = new System.Drawing.Point(93, 101);
            this.txtCustomerContact.Name = "txtCustomerContact";
            this.txtCustomerContact.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtCustomerContact.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtCustomerContact.Properties.ReadOnly = true;
            this.txtCustomerContact.Size = new System.Drawing.Size(190, 20);
            this.txtCustomerContact.TabIndex = 70;
            // 
            // label14
            // 
            this.label14.BackColor = System.Drawing.Color.Transparent;
            this.label14.Location = new System.Drawing.Point(16, 57);
            this.label14.Name = "label14";
            this.label14.Size = new System.Drawing.Size(71, 18);
            this.label14.TabIndex = 75;
            this.label14.Text = "Site Address: ";
            this.label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // xcbCustomer
            // 
            this.xcbCustomer.Location = new System.Drawing.Point(5, 28);
            this.xcbCustomer.Name = "xcbCustomer";
            this.xcbCustomer.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.xcbCustomer.Properties.Appearance.Options.UseFont = true;
            this.xcbCustomer.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbCustomer.Properties.AppearanceFocused.Options.UseBackColor = true;
            EditorButtonCollection editorButtonCollection50 = this.xcbCustomer.Properties.Buttons;
            EditorButton[] editorButtons50 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection50.AddRange(editorButtons50);
            LookUpColumnInfoCollection lookUpColumnInfoCollection50 = this.xcbCustomer.Properties.Columns;
            LookUpColumnInfo[] lookUpColumnInfos50 = new LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("MainName", "MainName", 250, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CustCode", "Cust Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CustomerID", "Customer ID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)};
            lookUpColumnInfoCollection50.AddRange(lookUpColumnInfos50);
            this.xcbCustomer.Properties.DisplayMember = "MainName";
            this.xcbCustomer.Properties.DropDownRows = 50;
            this.xcbCustomer.Properties.NullText = "";
            this.xcbCustomer.Properties.PopupWidth = 400;
            this.xcbCustomer.Properties.ReadOnly = true;
            this.xcbCustomer.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
            this.xcbCustomer.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbCustomer.Properties.ValueMember = "ID";
            this.xcbCustomer.Size = new System.Drawing.Size(278, 20);
            this.xcbCustomer.TabIndex = 68;
            // 
            // popupClient
            // 
            this.popupClient.EditValue = "Client";
            this.popupClient.Location = new System.Drawing.Point(318, 7);
            this.popupClient.Name = "popupClient";
            EditorButtonCollection editorButtonCollection51 = this.popupClient.Properties.Buttons;
            EditorButton[] editorButtons51 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection51.AddRange(editorButtons51);
            this.popupClient.Properties.PopupControl = this.popClient;
            this.popupClient.Size = new System.Drawing.Size(234, 20);
            this.popupClient.TabIndex = 88;
            // 
            // popClient
            // 
            this.popClient.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.popClient.Controls.Add(this.labelControl3);
            this.popClient.Controls.Add(this.btnClientEmail);
            this.popClient.Controls.Add(this.label17);
            this.popClient.Controls.Add(this.labelControl5);
            this.popClient.Controls.Add(this.txtQuoteNum);
            this.popClient.Controls.Add(this.txtDebtorCode);
            this.popClient.Controls.Add(this.txtClientOrder);
            this.popClient.Controls.Add(this.btnClientSMS);
            this.popClient.Controls.Add(this.btnClientSkype);
            this.popClient.Controls.Add(this.btnClient);
            this.popClient.Controls.Add(this.xcbClients);
            this.popClient.Location = new System.Drawing.Point(20, 196);
            this.popClient.LookAndFeel.SkinName = "Metropolis";
            this.popClient.LookAndFeel.UseDefaultLookAndFeel = false;
            this.popClient.Name = "popClient";
            this.popClient.Size = new System.Drawing.Size(234, 146);
            this.popClient.TabIndex = 92;
            // 
            // labelControl3
            // 
            this.labelControl3.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl3.Appearance.ForeColor = System.Drawing.Color.Black;
            this.labelControl3.Location = new System.Drawing.Point(34, 123);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(48, 13);
            this.labelControl3.TabIndex = 80;
            this.labelControl3.Text = "Quote #: ";
            // 
            // btnClientEmail
            // 
            this.btnClientEmail.Appearance.BackColor = System.Drawing.Color.Red;
            this.btnClientEmail.Appearance.BackColor2 = System.Drawing.Color.Red;
            this.btnClientEmail.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnClientEmail.Appearance.Options.UseBackColor = true;
            this.btnClientEmail.Enabled = false;
            this.btnClientEmail.Image = global::NorlaVio.UserInterface.Properties.Resources.email;
            this.btnClientEmail.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnClientEmail.Location = new System.Drawing.Point(75, 7);
            this.btnClientEmail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnClientEmail.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnClientEmail.Name = "btnClientEmail";
            this.btnClientEmail.Size = new System.Drawing.Size(18, 23);
            toolTipTitleItem25.Text = "Email";
            toolTipItem25.LeftIndent = 6;
            toolTipItem25.Text = "Email this Client";
            superToolTip25.Items.Add(toolTipTitleItem25);
            superToolTip25.Items.Add(toolTipItem25);
            this.btnClientEmail.SuperTip = superToolTip25;
            this.btnClientEmail.TabIndex = 79;
            // 
            // label17
            // 
            this.label17.BackColor = System.Drawing.Color.Transparent;
            this.label17.Location = new System.Drawing.Point(10, 61);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(65, 19);
            this.label17.TabIndex = 77;
            this.label17.Text = "Client Order #";
            this.label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // labelControl5
            // 
            this.labelControl5.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl5.Appearance.ForeColor = System.Drawing.Color.Red;
            this.labelControl5.Location = new System.Drawing.Point(8, 90);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new System.Drawing.Size(76, 13);
            this.labelControl5.TabIndex = 78;
            this.labelControl5.Text = "Debtor Code: ";
            // 
            // txtQuoteNum
            // 
            this.txtQuoteNum.EditValue = "";
            this.txtQuoteNum.Location = new System.Drawing.Point(86, 120);
            this.txtQuoteNum.Name = "txtQuoteNum";
            this.txtQuoteNum.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtQuoteNum.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtQuoteNum.Properties.ReadOnly = true;
            this.txtQuoteNum.Size = new System.Drawing.Size(140, 20);
            this.txtQuoteNum.TabIndex = 76;
            // 
            // txtDebtorCode
            // 
            this.txtDebtorCode.EditValue = "";
            this.txtDebtorCode.Location = new System.Drawing.Point(86, 87);
            this.txtDebtorCode.Name = "txtDebtorCode";
            this.txtDebtorCode.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtDebtorCode.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtDebtorCode.Properties.ReadOnly = true;
            this.txtDebtorCode.Size = new System.Drawing.Size(140, 20);
            this.txtDebtorCode.TabIndex = 75;
            // 
            // txtClientOrder
            // 
            this.txtClientOrder.EditValue = "";
            this.txtClientOrder.Location = new System.Drawing.Point(86, 59);
            this.txtClientOrder.Name = "txtClientOrder";
            this.txtClientOrder.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtClientOrder.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtClientOrder.Properties.ReadOnly = true;
            this.txtClientOrder.Size = new System.Drawing.Size(140, 20);
            this.txtClientOrder.TabIndex = 74;
            // 
            // btnClientSMS
            // 
            this.btnClientSMS.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnClientSMS.Image = global::NorlaVio.UserInterface.Properties.Resources.SMS_Small;
            this.btnClientSMS.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnClientSMS.Location = new System.Drawing.Point(102, 7);
            this.btnClientSMS.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnClientSMS.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnClientSMS.Name = "btnClientSMS";
            this.btnClientSMS.Size = new System.Drawing.Size(33, 23);
            toolTipTitleItem26.Text = "SMS";
            toolTipItem26.LeftIndent = 6;
            toolTipItem26.Text = "Send SMS to Client";
            superToolTip26.Items.Add(toolTipTitleItem26);
            superToolTip26.Items.Add(toolTipItem26);
            this.btnClientSMS.SuperTip = superToolTip26;
            this.btnClientSMS.TabIndex = 72;
            // 
            // btnClientSkype
            // 
            this.btnClientSkype.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnClientSkype.Enabled = false;
            this.btnClientSkype.Image = global::NorlaVio.UserInterface.Properties.Resources.Skype_Small;
            this.btnClientSkype.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnClientSkype.Location = new System.Drawing.Point(141, 7);
            this.btnClientSkype.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnClientSkype.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnClientSkype.Name = "btnClientSkype";
            this.btnClientSkype.Size = new System.Drawing.Size(23, 23);
            toolTipTitleItem27.Text = "Skype";
            toolTipItem27.LeftIndent = 6;
            toolTipItem27.Text = "Call this Client on Skype";
            superToolTip27.Items.Add(toolTipTitleItem27);
            superToolTip27.Items.Add(toolTipItem27);
            this.btnClientSkype.SuperTip = superToolTip27;
            this.btnClientSkype.TabIndex = 71;
            // 
            // btnClient
            // 
            this.btnClient.Appearance.BackColor = System.Drawing.Color.PaleTurquoise;
            this.btnClient.Appearance.BackColor2 = System.Drawing.Color.MediumTurquoise;
            this.btnClient.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnClient.Appearance.Options.UseBackColor = true;
            this.btnClient.Location = new System.Drawing.Point(11, 7);
            this.btnClient.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            this.btnClient.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnClient.Name = "btnClient";
            this.btnClient.Size = new System.Drawing.Size(58, 23);
            this.btnClient.TabIndex = 70;
            this.btnClient.Text = "Client";
            // 
            // xcbClients
            // 
            this.xcbClients.Location = new System.Drawing.Point(11, 33);
            this.xcbClients.Name = "xcbClients";
            this.xcbClients.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.xcbClients.Properties.Appearance.Options.UseFont = true;
            this.xcbClients.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbClients.Properties.AppearanceFocused.Options.UseBackColor = true;
            EditorButtonCollection editorButtonCollection52 = this.xcbClients.Properties.Buttons;
            EditorButton[] editorButtons52 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection52.AddRange(editorButtons52);
            LookUpColumnInfoCollection lookUpColumnInfoCollection52 = this.xcbClients.Properties.Columns;
            LookUpColumnInfo[] lookUpColumnInfos52 = new LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("MainName", "MainName", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CustCode", "Cust Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CustomerID", "Customer ID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)};
            lookUpColumnInfoCollection52.AddRange(lookUpColumnInfos52);
            this.xcbClients.Properties.DisplayMember = "MainName";
            this.xcbClients.Properties.DropDownRows = 50;
            this.xcbClients.Properties.NullText = "";
            this.xcbClients.Properties.PopupWidth = 400;
            this.xcbClients.Properties.ReadOnly = true;
            this.xcbClients.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
            this.xcbClients.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbClients.Properties.ValueMember = "ID";
            this.xcbClients.Size = new System.Drawing.Size(215, 20);
            this.xcbClients.TabIndex = 73;
            // 
            // popEquip
            // 
            this.popEquip.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.popEquip.Controls.Add(this.grpLastServiced);
            this.popEquip.Controls.Add(this.memoLocation);
            this.popEquip.Controls.Add(this.btnMap);
            this.popEquip.Controls.Add(this.txtLat);
            this.popEquip.Controls.Add(this.txtLong);
            this.popEquip.Controls.Add(this.lblLat);
            this.popEquip.Controls.Add(this.lblLong);
            this.popEquip.Controls.Add(this.txtEquipDescrip);
            this.popEquip.Controls.Add(this.btnEquipment);
            this.popEquip.Controls.Add(this.xcbEquipType);
            this.popEquip.Controls.Add(this.xcbEquipment);
            this.popEquip.Controls.Add(this.label1);
            this.popEquip.Controls.Add(this.lblLocation);
            this.popEquip.Location = new System.Drawing.Point(288, 59);
            this.popEquip.Name = "popEquip";
            this.popEquip.Size = new System.Drawing.Size(274, 323);
            this.popEquip.TabIndex = 94;
            // 
            // grpLastServiced
            // 
            this.grpLastServiced.Appearance.BackColor = System.Drawing.Color.White;
            this.grpLastServiced.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.grpLastServiced.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.grpLastServiced.Appearance.Options.UseBackColor = true;
            this.grpLastServiced.AppearanceCaption.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.grpLastServiced.AppearanceCaption.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.grpLastServiced.AppearanceCaption.ForeColor = System.Drawing.Color.Black;
            this.grpLastServiced.AppearanceCaption.Options.UseBackColor = true;
            this.grpLastServiced.AppearanceCaption.Options.UseForeColor = true;
            this.grpLastServiced.Controls.Add(this.spinCurrentHours);
            this.grpLastServiced.Controls.Add(this.labelControl22);
            this.grpLastServiced.Controls.Add(this.labelControl24);
            this.grpLastServiced.Controls.Add(this.spinCurrentKlms);
            this.grpLastServiced.Controls.Add(this.spinLastServicedHours);
            this.grpLastServiced.Controls.Add(this.labelControl8);
            this.grpLastServiced.Controls.Add(this.labelControl12);
            this.grpLastServiced.Controls.Add(this.spinLastServicedKs);
            this.grpLastServiced.Location = new System.Drawing.Point(35, 150);
            this.grpLastServiced.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.grpLastServiced.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpLastServiced.Name = "grpLastServiced";
            this.grpLastServiced.Size = new System.Drawing.Size(213, 130);
            this.grpLastServiced.TabIndex = 40;
            this.grpLastServiced.Text = "Last Serviced ";
            // 
            // spinCurrentHours
            // 
            this.spinCurrentHours.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinCurrentHours.Location = new System.Drawing.Point(103, 75);
            this.spinCurrentHours.Name = "spinCurrentHours";
            EditorButtonCollection editorButtonCollection53 = this.spinCurrentHours.Properties.Buttons;
            EditorButton[] editorButtons53 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection53.AddRange(editorButtons53);
            this.spinCurrentHours.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.spinCurrentHours.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None;
            this.spinCurrentHours.Properties.ReadOnly = true;
            this.spinCurrentHours.Size = new System.Drawing.Size(100, 20);
            this.spinCurrentHours.TabIndex = 57;
            // 
            // labelControl22
            // 
            this.labelControl22.Appearance.BackColor = System.Drawing.Color.Transparent;
            this.labelControl22.Appearance.BackColor2 = System.Drawing.Color.Transparent;
            this.labelControl22.Location = new System.Drawing.Point(5, 102);
            this.labelControl22.Name = "labelControl22";
            this.labelControl22.Size = new System.Drawing.Size(93, 13);
            this.labelControl22.TabIndex = 59;
            this.labelControl22.Text = "Current Kilometres:";
            // 
            // labelControl24
            // 
            this.labelControl24.Appearance.BackColor = System.Drawing.Color.Transparent;
            this.labelControl24.Appearance.BackColor2 = System.Drawing.Color.Transparent;
            this.labelControl24.Location = new System.Drawing.Point(23, 79);
            this.labelControl24.Name = "labelControl24";
            this.labelControl24.Size = new System.Drawing.Size(75, 13);
            this.labelControl24.TabIndex = 60;
            this.labelControl24.Text = "Current Hours: ";
            // 
            // spinCurrentKlms
            // 
            this.spinCurrentKlms.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinCurrentKlms.Location = new System.Drawing.Point(103, 99);
            this.spinCurrentKlms.Name = "spinCurrentKlms";
            EditorButtonCollection editorButtonCollection54 = this.spinCurrentKlms.Properties.Buttons;
            EditorButton[] editorButtons54 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection54.AddRange(editorButtons54);
            this.spinCurrentKlms.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.spinCurrentKlms.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None;
            this.spinCurrentKlms.Properties.ReadOnly = true;
            this.spinCurrentKlms.Size = new System.Drawing.Size(100, 20);
            this.spinCurrentKlms.TabIndex = 58;
            // 
            // spinLastServicedHours
            // 
            this.spinLastServicedHours.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinLastServicedHours.Location = new System.Drawing.Point(103, 21);
            this.spinLastServicedHours.Name = "spinLastServicedHours";
            EditorButtonCollection editorButtonCollection55 = this.spinLastServicedHours.Properties.Buttons;
            EditorButton[] editorButtons55 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection55.AddRange(editorButtons55);
            this.spinLastServicedHours.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.spinLastServicedHours.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None;
            this.spinLastServicedHours.Size = new System.Drawing.Size(100, 20);
            this.spinLastServicedHours.TabIndex = 38;
            // 
            // labelControl8
            // 
            this.labelControl8.Appearance.BackColor = System.Drawing.Color.Transparent;
            this.labelControl8.Appearance.BackColor2 = System.Drawing.Color.Transparent;
            this.labelControl8.Location = new System.Drawing.Point(45, 50);
            this.labelControl8.Name = "labelControl8";
            this.labelControl8.Size = new System.Drawing.Size(53, 13);
            this.labelControl8.TabIndex = 40;
            this.labelControl8.Text = "Kilometres:";
            // 
            // labelControl12
            // 
            this.labelControl12.Appearance.BackColor = System.Drawing.Color.Transparent;
            this.labelControl12.Appearance.BackColor2 = System.Drawing.Color.Transparent;
            this.labelControl12.Location = new System.Drawing.Point(66, 24);
            this.labelControl12.Name = "labelControl12";
            this.labelControl12.Size = new System.Drawing.Size(32, 13);
            this.labelControl12.TabIndex = 41;
            this.labelControl12.Text = "Hours:";
            // 
            // spinLastServicedKs
            // 
            this.spinLastServicedKs.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinLastServicedKs.Location = new System.Drawing.Point(103, 47);
            this.spinLastServicedKs.Name = "spinLastServicedKs";
            EditorButtonCollection editorButtonCollection56 = this.spinLastServicedKs.Properties.Buttons;
            EditorButton[] editorButtons56 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()};
            editorButtonCollection56.AddRange(editorButtons56);
            this.spinLastServicedKs.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.spinLastServicedKs.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None;
            this.spinLastServicedKs.Size = new System.Drawing.Size(100, 20);
            this.spinLastServicedKs.TabIndex = 39;
            // 
            // memoLocation
            // 
            this.memoLocation.Location = new System.Drawing.Point(79, 81);
            this.memoLocation.Name = "memoLocation";
            this.memoLocation.Size = new System.Drawing.Size(191, 59);
            this.memoLocation.TabIndex = 30;
            // 
            // btnMap
            // 
            this.btnMap.Appearance.BackColor = System.Drawing.Color.LightGreen;
            this.btnMap.Appearance.BackColor2 = System.Drawing.Color.Green;
            this.btnMap.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnMap.Appearance.ForeColor = System.Drawing.Color.White;
            this.btnMap.Appearance.Options.UseBackColor = true;
            this.btnMap.Appearance.Options.UseFont = true;
            this.btnMap.Appearance.Options.UseForeColor = true;
            this.btnMap.Location = new System.Drawing.Point(101, 290);
            this.btnMap.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnMap.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnMap.Name = "btnMap";
            this.btnMap.Size = new System.Drawing.Size(67, 20);
            this.btnMap.TabIndex = 29;
            this.btnMap.Text = "Map";
            // 
            // txtLat
            // 
            this.txtLat.EditValue = "";
            this.txtLat.Location = new System.Drawing.Point(219, 101);
            this.txtLat.Name = "txtLat";
            this.txtLat.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtLat.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtLat.Properties.ReadOnly = true;
            this.txtLat.Size = new System.Drawing.Size(51, 20);
            this.txtLat.TabIndex = 27;
            this.txtLat.Visible = false;
            // 
            // txtLong
            // 
            this.txtLong.EditValue = "";
            this.txtLong.Location = new System.Drawing.Point(79, 101);
            this.txtLong.Name = "txtLong";
            this.txtLong.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtLong.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtLong.Properties.ReadOnly = true;
            this.txtLong.Size = new System.Drawing.Size(51, 20);
            this.txtLong.TabIndex = 28;
            this.txtLong.Visible = false;
            // 
            // lblLat
            // 
            this.lblLat.Appearance.ForeColor = System.Drawing.Color.Black;
            this.lblLat.Location = new System.Drawing.Point(193, 105);
            this.lblLat.Name = "lblLat";
            this.lblLat.Size = new System.Drawing.Size(22, 13);
            this.lblLat.TabIndex = 25;
            this.lblLat.Text = "Lat: ";
            this.lblLat.Visible = false;
            // 
            // lblLong
            // 
            this.lblLong.Appearance.ForeColor = System.Drawing.Color.Black;
            this.lblLong.Location = new System.Drawing.Point(45, 105);
            this.lblLong.Name = "lblLong";
            this.lblLong.Size = new System.Drawing.Size(30, 13);
            this.lblLong.TabIndex = 26;
            this.lblLong.Text = "Long: ";
            this.lblLong.Visible = false;
            // 
            // txtEquipDescrip
            // 
            this.txtEquipDescrip.EditValue = "";
            this.txtEquipDescrip.Location = new System.Drawing.Point(6, 30);
            this.txtEquipDescrip.Name = "txtEquipDescrip";
            this.txtEquipDescrip.Properties.Appearance.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtEquipDescrip.Properties.Appearance.Options.UseFont = true;
            this.txtEquipDescrip.Properties.ReadOnly = true;
            this.txtEquipDescrip.Size = new System.Drawing.Size(264, 22);
            this.txtEquipDescrip.TabIndex = 21;
            // 
            // btnEquipment
            // 
            this.btnEquipment.Appearance.BackColor = System.Drawing.Color.PaleTurquoise;
            this.btnEquipment.Appearance.BackColor2 = System.Drawing.Color.MediumTurquoise;
            this.btnEquipment.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnEquipment.Appearance.Options.UseBackColor = true;
            this.btnEquipment.Location = new System.Drawing.Point(6, 4);
            this.btnEquipment.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            this.btnEquipment.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnEquipment.Name = "btnEquipment";
            this.btnEquipment.Size = new System.Drawing.Size(70, 23);
            this.btnEquipment.TabIndex = 19;
            this.btnEquipment.Text = "Asset";
            // 
            // xcbEquipType
            // 
            this.xcbEquipType.Location = new System.Drawing.Point(79, 55);
            this.xcbEquipType.Name = "xcbEquipType";
            this.xcbEquipType.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbEquipType.Properties.AppearanceFocused.Options.UseBackColor = true;
            EditorButtonCollection editorButtonCollection57 = this.xcbEquipType.Properties.Buttons;
            EditorButton[] editorButtons57 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection57.AddRange(editorButtons57);
            LookUpColumnInfoCollection lookUpColumnInfoCollection57 = this.xcbEquipType.Properties.Columns;
            LookUpColumnInfo[] lookUpColumnInfos57 = new LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("TypeID", "Type ID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)};
            lookUpColumnInfoCollection57.AddRange(lookUpColumnInfos57);
            this.xcbEquipType.Properties.DisplayMember = "Description";
            this.xcbEquipType.Properties.DropDownRows = 50;
            this.xcbEquipType.Properties.NullText = "";
            this.xcbEquipType.Properties.ReadOnly = true;
            this.xcbEquipType.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
            this.xcbEquipType.Properties.ValueMember = "ID";
            this.xcbEquipType.Size = new System.Drawing.Size(191, 20);
            this.xcbEquipType.TabIndex = 22;
            // 
            // xcbEquipment
            // 
            this.xcbEquipment.Location = new System.Drawing.Point(79, 5);
            this.xcbEquipment.Name = "xcbEquipment";
            this.xcbEquipment.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbEquipment.Properties.AppearanceFocused.Options.UseBackColor = true;
            EditorButtonCollection editorButtonCollection58 = this.xcbEquipment.Properties.Buttons;
            EditorButton[] editorButtons58 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection58.AddRange(editorButtons58);
            LookUpColumnInfoCollection lookUpColumnInfoCollection58 = this.xcbEquipment.Properties.Columns;
            LookUpColumnInfo[] lookUpColumnInfos58 = new LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("PlantID", "Plant ID", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SerialNum", "Serial #", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Brand", "Brand", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Model", "Model", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EquipID", "EquipID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)};
            lookUpColumnInfoCollection58.AddRange(lookUpColumnInfos58);
            this.xcbEquipment.Properties.DisplayMember = "PlantID";
            this.xcbEquipment.Properties.DropDownRows = 50;
            this.xcbEquipment.Properties.NullText = "";
            this.xcbEquipment.Properties.PopupWidth = 600;
            this.xcbEquipment.Properties.ReadOnly = true;
            this.xcbEquipment.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
            this.xcbEquipment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbEquipment.Properties.ValueMember = "ID";
            this.xcbEquipment.Size = new System.Drawing.Size(191, 20);
            this.xcbEquipment.TabIndex = 20;
            // 
            // label1
            // 
            this.label1.BackColor = System.Drawing.Color.Transparent;
            this.label1.Location = new System.Drawing.Point(5, 56);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(67, 18);
            this.label1.TabIndex = 24;
            this.label1.Text = "Asset Type: ";
            this.label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // lblLocation
            // 
            this.lblLocation.BackColor = System.Drawing.Color.Transparent;
            this.lblLocation.Location = new System.Drawing.Point(15, 79);
            this.lblLocation.Name = "lblLocation";
            this.lblLocation.Size = new System.Drawing.Size(57, 18);
            this.lblLocation.TabIndex = 23;
            this.lblLocation.Text = "Location: ";
            this.lblLocation.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.lblLocation.Visible = false;
            // 
            // popupEquip
            // 
            this.popupEquip.EditValue = "Asset";
            this.popupEquip.Location = new System.Drawing.Point(554, 7);
            this.popupEquip.Name = "popupEquip";
            EditorButtonCollection editorButtonCollection59 = this.popupEquip.Properties.Buttons;
            EditorButton[] editorButtons59 = new EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)};
            editorButtonCollection59.AddRange(editorButtons59);
            this.popupEquip.Properties.PopupControl = this.popEquip;
            this.popupEquip.Size = new System.Drawing.Size(269, 20);
            this.popupEquip.TabIndex = 89;
            // 
            // CRUD2Job
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(903, 418);
            this.ControlBox = false;
            this.Controls.Add(this.popupMeta);
            this.Controls.Add(this.popupPeople);
            this.Controls.Add(this.popPeople);
            this.Controls.Add(this.popupDates);
            this.Controls.Add(this.popupCustomer);
            this.Controls.Add(this.popupClient);
            this.Controls.Add(this.popEquip);
            this.Controls.Add(this.popCustomer);
            this.Controls.Add(this.popupEquip);
            this.Controls.Add(this.popClient);
            this.Controls.Add(this.popDates);
            this.Controls.Add(this.popMeta);
            this.Name = "CRUD2Job";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Load += new System.EventHandler(this.CRUD2Job_Load);
            ((System.ComponentModel.ISupportInitialize)(this.popupMeta.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.popMeta)).EndInit();
            this.popMeta.ResumeLayout(false);
            this.popMeta.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobLocations.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbFailureMode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbChargeType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbResponse.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCause.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSatisfaction.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.popupPeople.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.popPeople)).EndInit();
            this.popPeople.ResumeLayout(false);
            this.popPeople.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcb2ndTech.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSupervisor.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAllocated.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbRequestedBy.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbBookedInBy.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.popupDates.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.popDates)).EndInit();
            this.popDates.ResumeLayout(false);
            this.popDates.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.timePickedUp.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dtePickedUp.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dtePickedUp.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeJobCompleted.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeApproved.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeEquipIn.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteJobCompleted.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteJobCompleted.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeQuoted.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteApproved.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteApproved.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteEquipIn.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteEquipIn.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteQuoted.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteQuoted.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeJobIn.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteJobIn.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteJobIn.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeInvoiced.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeJobDue.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeRepaired.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteInvoiced.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteInvoiced.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteJobDue.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteJobDue.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteRepaired.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteRepaired.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeActivity.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteActivity.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteActivity.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.popupCustomer.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.popCustomer)).EndInit();
            this.popCustomer.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.memoAddress.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustOrderNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustomerContact.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCustomer.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.popupClient.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.popClient)).EndInit();
            this.popClient.ResumeLayout(false);
            this.popClient.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtQuoteNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDebtorCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtClientOrder.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbClients.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.popEquip)).EndInit();
            this.popEquip.ResumeLayout(false);
            this.popEquip.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grpLastServiced)).EndInit();
            this.grpLastServiced.ResumeLayout(false);
            this.grpLastServiced.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinCurrentHours.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinCurrentKlms.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinLastServicedHours.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinLastServicedKs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoLocation.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLat.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLong.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEquipDescrip.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipment.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.popupEquip.Properties)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
