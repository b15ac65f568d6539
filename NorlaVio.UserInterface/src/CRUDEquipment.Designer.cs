namespace NorlaVio.UserInterface
{
    public partial class CRUDEquipment : DevExpress.XtraEditors.XtraForm
    {
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition1 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition2 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition3 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition4 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition certificationFormatCondition1 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition certificationFormatCondition2 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition certificationFormatCondition3 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition serviceFormatCondition1 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition serviceFormatCondition2 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition serviceFormatCondition3 = new DevExpress.XtraGrid.StyleFormatCondition();
    }
}
