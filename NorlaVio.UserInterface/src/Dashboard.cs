/*
 * Counts seven figures for the current day from business-layer lists and shows them as a
 * two-column, read-only grid in a dialog. Figures is static and does all the counting, so it can
 * be called without the form. RefreshData replaces the grid's data with a fresh list from Figures;
 * it runs when the form loads and on each Refresh click. DashView only changes the window title.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

using BE = NorlaVio.BusinessEntities;
using BLL = NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.UserInterface
{
    /// <summary>One line of the dashboard.</summary>
    public class DashboardFigure
    {
        public string Measure { get; set; }
        public int Value { get; set; }

        public DashboardFigure(string measure, int value)
        {
            Measure = measure;
            Value = value;
        }
    }

    /// <summary>The day's figures: open and overdue jobs, open quotes and tasks, stock to re-order,
    /// orders waiting for approval and certifications falling due.</summary>
    public class Dashboard : DialogForm
    {
        /// <summary>
        /// The grid is bound to this source once, in the constructor; RefreshData only swaps its
        /// DataSource, so new figures appear without rebuilding the grid.
        /// </summary>
        private readonly BindingSource bsFigures = new BindingSource();

        public Dashboard()
        {
            this.Text = "Dashboard";
            this.FormBorderStyle = FormBorderStyle.Sizable;
            // The grid is added before the buttons because AddButton places each button relative
            // to the client height that AddGrid has just enlarged.
            AddGrid(bsFigures, 250, "Measure", "Value");
            AddButton("Refresh", DialogResult.None, delegate { RefreshData(); });
            AddButton("Close", DialogResult.Cancel, delegate { Close(); });
            this.Load += delegate { RefreshData(); };
        }

        public void RefreshData()
        {
            bsFigures.DataSource = Figures();
        }

        public static List<DashboardFigure> Figures()
        {
            // A job counts as open by the status flag on its status, not by its dates. The
            // statuses are reduced to their IDs so each job can be checked with Contains.
            List<int> openJobStatus = BLL.JobStatuses.Find().FindAll(s => s.OpenJobsList).ConvertAll(s => s.ID);
            List<int> openQuoteStatus = BLL.QuoteStatus.Find().FindAll(s => s.OpenQuotesList).ConvertAll(s => s.ID);
            List<BE.Job> openJobs = BLL.Jobs.Find().FindAll(j => openJobStatus.Contains(j.JobStatus));
            DateTime today = DateTime.Today;

            List<DashboardFigure> figures = new List<DashboardFigure>();
            figures.Add(new DashboardFigure("Open jobs", openJobs.Count));
            // DateTime.MinValue means no due date, so such jobs never count as overdue. The test
            // is strictly before today's midnight, so a job due today is not yet overdue.
            figures.Add(new DashboardFigure("Overdue jobs", openJobs.FindAll(j => j.DueDate != DateTime.MinValue && j.DueDate < today).Count));
            figures.Add(new DashboardFigure("Open quotes", BLL.Quotes.Find().FindAll(q => openQuoteStatus.Contains(q.QuoteStatus)).Count));
            // Only the date part is compared, so a task starting at any time today counts.
            figures.Add(new DashboardFigure("Tasks due today", BLL.Tasks.Find().FindAll(t => t.StartDateTime.Date == today).Count));
            // Stock already on order counts toward the level. For example, 3 on hand plus 2 on
            // order makes 5, which counts against a re-order level of 6 but not against a level of
            // 5.
            figures.Add(new DashboardFigure("Stock items to re-order", BLL.StockItems.Find().FindAll(s => s.IsActive && s.TrackStock && s.OnHandQty + s.OnOrderQty < s.ReOrderLevel).Count));
            figures.Add(new DashboardFigure("Purchase orders awaiting approval", BLL.PurchaseOrders.Find().FindAll(p => !p.Approved && !p.POCompleted).Count));
            // The window runs from today's midnight to midnight 30 days on, inclusive at both
            // ends. Certifications that have already expired do not count, and neither does one
            // expiring later in the day on day 30.
            figures.Add(new DashboardFigure("Certifications due in 30 days", BLL.Certifications.Find().FindAll(c => c.ExpiryDate >= today && c.ExpiryDate <= today.AddDays(30)).Count));
            return figures;
        }
    }

    /// <summary>The dashboard opened on its own from the menu.</summary>
    public class DashView : Dashboard
    {
        public DashView()
        {
            this.Text = "Dashboard Viewer";
        }
    }
}
