/*
 * Passes job lookups, saves and deletes to NorlaVio.DataAccessLayer.Jobs, and works out a job's
 * total cost from its purchase orders and the parts used on it. CalcJobTotal walks the purchase
 * orders, their supplier invoices and the invoice items. It prices each delivered stock item at
 * ProductCost and records it in a tally. It then adds the cost of any quantity difference between
 * the job's part records and that tally. Save reads by ID to choose Update or Insert.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    public class Jobs
    {
        #region Select methods

        public static List<Job> Find()
        {
            return NorlaVio.DataAccessLayer.Jobs.SelectAll();
        }
        public static Job FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.Jobs.SelectById(ID);
        }

        public static Job FindByCode(string code)
        {
            return NorlaVio.DataAccessLayer.Jobs.SelectByCode(code);
        }
        public static List<Job> FindBy(JobFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.Jobs.SelectBy(fieldName, value);
        }
        public static List<Job> FindBy(JobFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.Jobs.SelectBy(fieldName, operatorType, value);
        }
        public static List<Job> FindBy(JobFields fieldName, object value, JobFields sortField)
        {
            return NorlaVio.DataAccessLayer.Jobs.SelectBy(fieldName, value, sortField);
        }
        public static List<Job> FindBy(JobFields fieldName, string operatorType, object value, JobFields sortField)
        {
            return NorlaVio.DataAccessLayer.Jobs.SelectBy(fieldName, operatorType, value, sortField);
        }
        #endregion


        #region Save methods

        public static bool Save(ref Job job)
        {
            bool result = false;

            // Select the job from the database
            Job select = NorlaVio.DataAccessLayer.Jobs.SelectById(job.ID);
            if (select != null)
            {
                // If the job already exist then update it
                result = NorlaVio.DataAccessLayer.Jobs.Update(job);
            }

            else
            {
                // Otherwise add a new job
                result = NorlaVio.DataAccessLayer.Jobs.Insert(ref job);
            }

            return result;
        }
        #endregion


        #region Delete methods

        public static bool Delete(Job job)
        {
            return NorlaVio.DataAccessLayer.Jobs.Delete(job);
        }
        /// <summary>
        /// Removes every job through the data layer's DeleteAll, with no filter.
        /// </summary>
        public static bool DeleteAll()
        {
            return NorlaVio.DataAccessLayer.Jobs.DeleteAll();
        }
        #endregion

        /// <summary>
        /// The total comes back through decJobTotalCost, which is set to zero first, so any value
        /// the caller passed in is discarded. Example: an invoice item delivering 5 of a stock item
        /// at ProductCost 10 adds 50. A part record for that item with Qty 7 and BuyPrice 12 then
        /// adds |7 - 5| * 12 = 24, giving 74.
        /// </summary>
        public static void CalcJobTotal(int intID, ref decimal decJobTotalCost)
        {
            decJobTotalCost = 0.0m;

            //Find Job's PO's
            Job currjob = Jobs.FindByID(intID);
            decimal[,] arrPartsTally = new decimal[10, 2];
            int intPartsArrayCounter = 0;
            List<PurchaseOrder> colPO = PurchaseOrders.FindBy(PurchaseOrderFields.JobID, intID);
            foreach (PurchaseOrder po in colPO)
            {
                List<SupplierInvoice> colSI = SupplierInvoices.FindBy(SupplierInvoiceFields.PurchaseOrderID, po.ID);
                foreach (SupplierInvoice si in colSI)
                {
                    List<SupplierInvoiceItem> colSII = SupplierInvoiceItems.FindBy(SupplierInvoiceItemFields.InvoiceID, si.ID);
                    // The tally is grown for each supplier invoice, keeping earlier rows and adding
                    // one row per invoice item plus one spare row. Column 0 holds the stock item ID
                    // and column 1 holds the quantity delivered.
                    decimal[,] arrPrevTally = arrPartsTally;
                    arrPartsTally = new decimal[intPartsArrayCounter + colSII.Count + 1, 2];
                    // Array.Copy treats both two-column arrays as flat row-major sequences, so
                    // copying intPartsArrayCounter * 2 elements moves exactly the rows filled so
                    // far.
                    Array.Copy(arrPrevTally, arrPartsTally, intPartsArrayCounter * 2);
                    foreach (SupplierInvoiceItem sii in colSII)
                    {
                        StockItem stockitem = StockItems.FindByID(sii.StockItemID);
                        // An invoice item whose stock item is not found adds no cost and no tally
                        // row.
                        if (stockitem != null)
                        {
                            decimal decPartCost = stockitem.ProductCost * sii.QtyDelivered;
                            decJobTotalCost = decJobTotalCost + decPartCost;
                            //Part # and Qty delivered
                            arrPartsTally[intPartsArrayCounter, 0] = stockitem.ID;
                            arrPartsTally[intPartsArrayCounter, 1] = sii.QtyDelivered;
                            intPartsArrayCounter++;
                        }
                    }
                }
            }

            //that's the PO's re-calculated
            //Now find lab's Parts Used
            List<Part> colParts = Parts.FindBy(PartFields.JobID, intID);
            foreach (Part p in colParts)
            {
                //if part qty != PO qty then + (part qty - PO qty) 
                for (int i = 0; i < intPartsArrayCounter; i++)
                {
                    // A stock item listed on several invoice items has several tally rows, and the
                    // part is compared with each row separately. A part with no matching row adds
                    // nothing.
                    if (arrPartsTally[i, 0] == p.StockItemID)
                    {
                        if (arrPartsTally[i, 1] != p.Qty)
                        {
                            // Because of Math.Abs, a part quantity below the delivered quantity
                            // also adds cost. That cost is priced at the part's BuyPrice, not the
                            // stock item's ProductCost.
                            decimal decDifference = Math.Abs(p.Qty - arrPartsTally[i, 1]);
                            decJobTotalCost = decJobTotalCost + (decDifference * p.BuyPrice);
                        }
                    }
                }



            }


        }
    }
}
