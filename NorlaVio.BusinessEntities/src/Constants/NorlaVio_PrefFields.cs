/*
 * Declares named integer constants with implicit values from 0 in declaration order, so ID is 0,
 * GSTRate is 14 and SQLExpress, the last, is 24.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum NorlaVio_PrefFields
    {
        ID,
        TradingAs,
        AutoEdit,
        AutoConfirm,
        CloseAfterSaving,
        AutoEmail,
        EnforceQA,
        SimpleJob,
        AppLaunch,
        ShowTips,
        StartJobs,
        StartDiary,
        SaveLayouts,
        UserLayouts,
        GSTRate,
        ManagerRpt,
        MgrRptFreq,
        DestFax,
        DestEmail,
        RptPath,
        BackupPath,
        MDFPath,
        ThemeStyle,
        ThemeSkin,
        SQLExpress
    }
}
