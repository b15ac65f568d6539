/*
 * Prints a job's work pack and opens the photo dialog for the job. PrintWorkPack calls
 * GetDocsData, then reads the class fields docs, swms and boolSWMSRequired. It prints each
 * document-management file except categories 4 and 5, then prints every SWMS report with its
 * linked document and SOP document. Each file is routed by its extension to one of three paths:
 * Utils.PrintPDF for PDF files, Word interop for DOC and DOCX files, or Excel interop for XLS and
 * XLSX files. btnAddPic_Click only opens CRUDPic modally for the current Job.
 */
using System;
using System.Reflection;
using DevExpress.XtraEditors;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessLogicLayer;
using Word = Microsoft.Office.Interop.Word;
using Excel = Microsoft.Office.Interop.Excel;

namespace NorlaVio.UserInterface
{
    public partial class BaseJob : XtraForm
    {
        /// <summary>
        /// Files go to the printer in a fixed order. The job's managed documents print first. Then,
        /// for each SWMS in turn, its report prints, followed by its linked document and its SOP
        /// document. Every switch compares the upper-cased extension, including the leading dot,
        /// against five cases and has no default branch. A file whose extension is not one of these
        /// five is passed over without any message.
        /// </summary>
        private void PrintWorkPack()
        {
            // This call runs before docs and swms are read below, so both loops work from whatever
            // state it leaves in those fields.
            GetDocsData();
            // Missing.Value stands in for every optional COM parameter of the Excel calls, so only
            // the values passed explicitly differ from Excel's defaults.
            Object missing = Missing.Value;

            // Print all Existing Docs in the Doc Management section
            //Also Print SWMS
            //Also Print all SOPs

            // Print Existing DocManagement Documents
            if (docs.Count > 0)
            {
                // A job with no managed documents skips this loop entirely and goes straight to
                // the SWMS section.
                foreach (NorlaVio.BusinessEntities.DocManagement docManagement in docs)
                {
                    // Don't print Floor Plans and Site Plans
                    if (docManagement.DocCategory != 4 && docManagement.DocCategory != 5) // 4 = Floor Plans; 5 = Site Plan
                    {
                        // Upper-casing means ".pdf", ".Pdf" and ".PDF" all match the same case.
                        switch (docManagement.FileType.ToUpper())
                        {
                            case ".PDF":
                                // The PDF path is the only one that does not start an Office
                                // application. The file path is handed straight to Utils.PrintPDF.
                                NorlaVio.BusinessLogicLayer.Utils.PrintPDF(docManagement.DocPath, "");
                                break;
                            case ".DOC":
                                // A separate Word instance is created for each document. It opens
                                // the file, prints it, closes the document and quits, all inside
                                // this case, so no Word instance carries over to the next file.
                                Word.Application wordApp = new Word.Application();
                                Word.Document wordDoc = wordApp.Documents.Open(docManagement.DocPath);
                                // Close and Quit are called through the _Document and _Application
                                // interfaces. On the Word interop types, those names are both
                                // methods and events, and the casts pick the methods.
                                wordDoc.PrintOut();
                                ((Word._Document)wordDoc).Close();
                                ((Word._Application)wordApp).Quit();
                                // Clearing the locals once Word has quit leaves no reference to
                                // the closed document or application in this branch.
                                wordDoc = null;
                                wordApp = null;
                                break;
                            // DOCX follows exactly the same open, print, close, quit sequence as
                            // DOC.
                            case ".DOCX":
                                Word.Application wordAppX = new Word.Application();
                                Word.Document wordDocX = wordAppX.Documents.Open(docManagement.DocPath);
                                wordDocX.PrintOut();
                                ((Word._Document)wordDocX).Close();
                                ((Word._Application)wordAppX).Quit();
                                wordDocX = null;
                                wordAppX = null;
                                break;
                            case ".XLS":
                                // Excel gets its own instance for each workbook, shut down within
                                // this case like the Word path.
                                Excel.Application excelApp = new Excel.Application();
                                // Only the file path is supplied. The fourteen optional open
                                // arguments are left at their defaults.
                                Excel.Workbook workbook = excelApp.Workbooks.Open(docManagement.DocPath, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing);
                                // Only the active worksheet is printed, not every sheet in the
                                // workbook. The cast is needed because ActiveSheet is returned
                                // untyped.
                                Excel.Worksheet worksheet = (Excel.Worksheet)workbook.ActiveSheet;
                                // From 1 and To 10 limit output to pages one through ten of that
                                // sheet. For example, a sheet that lays out to twelve pages prints
                                // only its first ten.
                                worksheet.PrintOutEx(1, 10, missing, missing, missing, missing, missing, missing, missing);
                                // The workbook is closed with all default arguments before the
                                // Excel instance quits.
                                workbook.Close(missing, missing, missing);
                                excelApp.Quit();
                                worksheet = null;
                                workbook = null;
                                excelApp = null;
                                break;
                            // XLSX is handled identically to XLS, including the ten-page limit on
                            // the active sheet.
                            case ".XLSX":
                                Excel.Application excelAppX = new Excel.Application();
                                Excel.Workbook workbookX = excelAppX.Workbooks.Open(docManagement.DocPath, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing);
                                Excel.Worksheet worksheetX = (Excel.Worksheet)workbookX.ActiveSheet;
                                worksheetX.PrintOutEx(1, 10, missing, missing, missing, missing, missing, missing, missing);
                                workbookX.Close(missing, missing, missing);
                                excelAppX.Quit();
                                worksheetX = null;
                                workbookX = null;
                                excelAppX = null;
                                break;
                        };
                    }
                };
            }

            // Print SWMS - if it exists
            if (boolSWMSRequired && swms.Count > 0)
            {

                // This loop runs only when a SWMS is flagged as required and at least one SWMS
                // record is present. Each record produces one report and up to two extra
                // documents.
                foreach (NorlaVio.BusinessEntities.SWMS mySWMS in swms)
                {
                    // Print SWMS report
                    rptSWMS report = new rptSWMS(mySWMS.ID);
                    // The SWMS report is sent to the printer before its linked files, so each
                    // SWMS's pages come out together.
                    report.Print();

                    // Print Associated SWMS DocManagement Document
                    if (mySWMS.DocID > 0)
                    {
                        // The linked document is looked up by ID only when DocID is positive. A
                        // zero DocID prints the report alone.
                        NorlaVio.BusinessEntities.DocManagement docSWMS = NorlaVio.BusinessLogicLayer.DocManagement.FindByID(mySWMS.DocID);
                        // This uses the same extension dispatch as the managed-document loop,
                        // applied to the SWMS's own document.
                        switch (docSWMS.FileType.ToUpper())
                        {
                            case ".PDF":
                                NorlaVio.BusinessLogicLayer.Utils.PrintPDF(docSWMS.DocPath, "");
                                break;
                            case ".DOC":
                                Word.Application wordApp = new Word.Application();
                                Word.Document wordDoc = wordApp.Documents.Open(docSWMS.DocPath);
                                wordDoc.PrintOut();
                                ((Word._Document)wordDoc).Close();
                                ((Word._Application)wordApp).Quit();
                                wordDoc = null;
                                wordApp = null;
                                break;
                            case ".DOCX":
                                Word.Application wordAppX = new Word.Application();
                                Word.Document wordDocX = wordAppX.Documents.Open(docSWMS.DocPath);
                                wordDocX.PrintOut();
                                ((Word._Document)wordDocX).Close();
                                ((Word._Application)wordAppX).Quit();
                                wordDocX = null;
                                wordAppX = null;
                                break;
                            case ".XLS":
                                Excel.Application excelApp = new Excel.Application();
                                Excel.Workbook workbook = excelApp.Workbooks.Open(docSWMS.DocPath, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing);
                                Excel.Worksheet worksheet = (Excel.Worksheet)workbook.ActiveSheet;
                                worksheet.PrintOutEx(1, 10, missing, missing, missing, missing, missing, missing, missing);
                                workbook.Close(missing, missing, missing);
                                excelApp.Quit();
                                worksheet = null;
                                workbook = null;
                                excelApp = null;
                                break;
                            case ".XLSX":
                                Excel.Application excelAppX = new Excel.Application();
                                Excel.Workbook workbookX = excelAppX.Workbooks.Open(docSWMS.DocPath, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing);
                                Excel.Worksheet worksheetX = (Excel.Worksheet)workbookX.ActiveSheet;
                                worksheetX.PrintOutEx(1, 10, missing, missing, missing, missing, missing, missing, missing);
                                workbookX.Close(missing, missing, missing);
                                excelAppX.Quit();
                                worksheetX = null;
                                workbookX = null;
                                excelAppX = null;
                                break;
                        }
                    }

                    // Print SOP Form - if it exists
                    if (mySWMS.SOPID > 0)
                    {
                        // An SOP is printed in two lookups: first the SOP record from the SWMS's
                        // SOPID, then its document from the SOP's DocID.
                        NorlaVio.BusinessEntities.SOP mySOP = SOPs.FindByID(mySWMS.SOPID);
                        NorlaVio.BusinessEntities.DocManagement doc = NorlaVio.BusinessLogicLayer.DocManagement.FindByID(mySOP.DocID);
                        // The same five-way extension dispatch prints the SOP document, so an
                        // unlisted extension is skipped here as well.
                        switch (doc.FileType.ToUpper())
                        {
                            case ".PDF":
                                NorlaVio.BusinessLogicLayer.Utils.PrintPDF(doc.DocPath, "");
                                break;
                            case ".DOC":
                                Word.Application wordApp = new Word.Application();
                                Word.Document wordDoc = wordApp.Documents.Open(doc.DocPath);
                                wordDoc.PrintOut();
                                ((Word._Document)wordDoc).Close();
                                ((Word._Application)wordApp).Quit();
                                wordDoc = null;
                                wordApp = null;
                                break;
                            case ".DOCX":
                                Word.Application wordAppX = new Word.Application();
                                Word.Document wordDocX = wordAppX.Documents.Open(doc.DocPath);
                                wordDocX.PrintOut();
                                ((Word._Document)wordDocX).Close();
                                ((Word._Application)wordAppX).Quit();
                                wordDocX = null;
                                wordAppX = null;
                                break;
                            case ".XLS":
                                Excel.Application excelApp = new Excel.Application();
                                Excel.Workbook workbook = excelApp.Workbooks.Open(doc.DocPath, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing);
                                Excel.Worksheet worksheet = (Excel.Worksheet)workbook.ActiveSheet;
                                worksheet.PrintOutEx(1, 10, missing, missing, missing, missing, missing, missing, missing);
                                workbook.Close(missing, missing, missing);
                                excelApp.Quit();
                                worksheet = null;
                                workbook = null;
                                excelApp = null;
                                break;
                            case ".XLSX":
                                Excel.Application excelAppX = new Excel.Application();
                                Excel.Workbook workbookX = excelAppX.Workbooks.Open(doc.DocPath, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing, missing);
                                Excel.Worksheet worksheetX = (Excel.Worksheet)workbookX.ActiveSheet;
                                worksheetX.PrintOutEx(1, 10, missing, missing, missing, missing, missing, missing, missing);
                                workbookX.Close(missing, missing, missing);
                                excelAppX.Quit();
                                worksheetX = null;
                                workbookX = null;
                                excelAppX = null;
                                break;
                        }
                    }



                }
            }
        }

        /// <summary>
        /// The handler opens CRUDPic for the current Job's ID with the "Job" label. The using block
        /// disposes the form once the dialog returns.
        /// </summary>
        private void btnAddPic_Click(object sender, EventArgs e)
        {
            // Associated Photos
            using (CRUDPic pic = new CRUDPic(0, Job.ID, "Job"))
            {
                // ShowDialog blocks until the photo form is closed, and only then does disposal
                // run.
                pic.ShowDialog();
            }
        }
    }
}
