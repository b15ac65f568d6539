using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraNavBar;
using DevExpress.XtraBars;
using DevExpress.XtraGrid.Columns;
using DevExpress.Utils;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Base;
using NorlaVio.UserInterface;
using System.IO.Ports;
using NorlaVio.Import;
using System.Security.Principal;
using System.DirectoryServices;
using DevExpress.XtraTreeList;
using NorlaVio.BusinessEntities;
using DevExpress.XtraPrinting;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio
{
    partial class NorlaVioMain
    {

        void InitializeComponentPart5()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(NorlaVioMain));
            this.navGrpStockControl.ItemLinks.AddRange(new DevExpress.XtraNavBar.NavBarItemLink[] {
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemBrowseStock),
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemNewStock),
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemBrowsePOs),
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemNewPO),
            new DevExpress.XtraNavBar.NavBarItemLink(this.navBarSuppliers)});
            this.navGrpStockControl.LargeImage = global::NorlaVio.Properties.Resources.stock_control;
            this.navGrpStockControl.Name = "navGrpStockControl";
            // 
            // navItemBrowseStock
            // 
            this.navItemBrowseStock.Caption = "Browse Stock";
            this.navItemBrowseStock.LargeImage = global::NorlaVio.Properties.Resources.boxes;
            this.navItemBrowseStock.Name = "navItemBrowseStock";
            this.navItemBrowseStock.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemBrowseStock_LinkClicked);
            // 
            // navItemNewStock
            // 
            this.navItemNewStock.Caption = "New Stock Item";
            this.navItemNewStock.LargeImage = global::NorlaVio.Properties.Resources.box;
            this.navItemNewStock.Name = "navItemNewStock";
            this.navItemNewStock.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemNewStock_LinkClicked);
            // 
            // navItemBrowsePOs
            // 
            this.navItemBrowsePOs.Caption = "Browse Purchase Orders";
            this.navItemBrowsePOs.LargeImage = global::NorlaVio.Properties.Resources.BrowsePOrders24;
            this.navItemBrowsePOs.Name = "navItemBrowsePOs";
            this.navItemBrowsePOs.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemBrowsePOs_LinkClicked);
            // 
            // navItemNewPO
            // 
            this.navItemNewPO.Caption = "New Purchase Order";
            this.navItemNewPO.LargeImage = global::NorlaVio.Properties.Resources.CRUDPOrders24;
            this.navItemNewPO.Name = "navItemNewPO";
            this.navItemNewPO.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemNewPO_LinkClicked);
            // 
            // navBarSuppliers
            // 
            this.navBarSuppliers.Caption = "Suppliers";
            this.navBarSuppliers.LargeImage = global::NorlaVio.Properties.Resources.Suppliers24;
            this.navBarSuppliers.Name = "navBarSuppliers";
            this.navBarSuppliers.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navBarSuppliers_LinkClicked);
            // 
            // navGrpScheduling
            // 
            this.navGrpScheduling.Appearance.BackColor = System.Drawing.Color.White;
            this.navGrpScheduling.Appearance.BackColor2 = System.Drawing.Color.Purple;
            this.navGrpScheduling.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navGrpScheduling.Appearance.Options.UseBackColor = true;
            this.navGrpScheduling.Appearance.Options.UseForeColor = true;
            this.navGrpScheduling.AppearanceBackground.BackColor = System.Drawing.Color.Purple;
            this.navGrpScheduling.AppearanceBackground.BackColor2 = System.Drawing.Color.White;
            this.navGrpScheduling.AppearanceBackground.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.navGrpScheduling.AppearanceBackground.Options.UseBackColor = true;
            this.navGrpScheduling.Caption = "Scheduling";
            this.navGrpScheduling.ItemLinks.AddRange(new DevExpress.XtraNavBar.NavBarItemLink[] {
            new DevExpress.XtraNavBar.NavBarItemLink(this.navAssetSchedule),
            new DevExpress.XtraNavBar.NavBarItemLink(this.navProjectSchedule),
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemScheduler)});
            this.navGrpScheduling.LargeImage = global::NorlaVio.Properties.Resources.Calendar_32;
            this.navGrpScheduling.Name = "navGrpScheduling";
            // 
            // navAssetSchedule
            // 
            this.navAssetSchedule.Caption = "Asset Schedule";
            this.navAssetSchedule.Hint = "Open the Asset schedule";
            this.navAssetSchedule.LargeImage = global::NorlaVio.Properties.Resources.Calendar_scheduleHS;
            this.navAssetSchedule.Name = "navAssetSchedule";
            this.navAssetSchedule.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navAssetSchedule_LinkClicked);
            // 
            // navProjectSchedule
            // 
            this.navProjectSchedule.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navProjectSchedule.Appearance.Options.UseForeColor = true;
            this.navProjectSchedule.AppearanceHotTracked.ForeColor = System.Drawing.Color.Blue;
            this.navProjectSchedule.AppearanceHotTracked.Options.UseForeColor = true;
            this.navProjectSchedule.Caption = "Project Schedule";
            this.navProjectSchedule.Hint = "Open the projects scheduler";
            this.navProjectSchedule.LargeImage = global::NorlaVio.Properties.Resources.Gannt16;
            this.navProjectSchedule.Name = "navProjectSchedule";
            this.navProjectSchedule.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navProjectSchedule_LinkClicked);
            // 
            // navItemScheduler
            // 
            this.navItemScheduler.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemScheduler.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navItemScheduler.Appearance.Options.UseFont = true;
            this.navItemScheduler.Appearance.Options.UseForeColor = true;
            this.navItemScheduler.AppearanceHotTracked.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemScheduler.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemScheduler.AppearanceHotTracked.Options.UseFont = true;
            this.navItemScheduler.AppearanceHotTracked.Options.UseForeColor = true;
            this.navItemScheduler.AppearancePressed.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemScheduler.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemScheduler.AppearancePressed.Options.UseFont = true;
            this.navItemScheduler.AppearancePressed.Options.UseForeColor = true;
            this.navItemScheduler.Caption = "Work Schedule";
            this.navItemScheduler.Hint = "Open the Scheduler";
            this.navItemScheduler.LargeImage = global::NorlaVio.Properties.Resources.Calendar_scheduleHS;
            this.navItemScheduler.Name = "navItemScheduler";
            this.navItemScheduler.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemScheduler_LinkClicked);
            // 
            // navGrpPhones
            // 
            this.navGrpPhones.Appearance.BackColor = System.Drawing.SystemColors.ActiveCaptionText;
            this.navGrpPhones.Appearance.BackColor2 = System.Drawing.Color.AliceBlue;
            this.navGrpPhones.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navGrpPhones.Appearance.Options.UseBackColor = true;
            this.navGrpPhones.Appearance.Options.UseForeColor = true;
            this.navGrpPhones.AppearanceBackground.BackColor = System.Drawing.Color.MediumBlue;
            this.navGrpPhones.AppearanceBackground.BackColor2 = System.Drawing.Color.White;
            this.navGrpPhones.AppearanceBackground.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.navGrpPhones.AppearanceBackground.Options.UseBackColor = true;
            this.navGrpPhones.Caption = "Calls/SMS";
            this.navGrpPhones.ItemLinks.AddRange(new DevExpress.XtraNavBar.NavBarItemLink[] {
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemBrowsePhones),
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemAddPhone),
            new DevExpress.XtraNavBar.NavBarItemLink(this.navSMS)});
            this.navGrpPhones.LargeImage = global::NorlaVio.Properties.Resources.Phone;
            this.navGrpPhones.Name = "navGrpPhones";
            this.navGrpPhones.SelectedLinkIndex = 2;
            // 
            // navItemBrowsePhones
            // 
            this.navItemBrowsePhones.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowsePhones.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navItemBrowsePhones.Appearance.Options.UseFont = true;
            this.navItemBrowsePhones.Appearance.Options.UseForeColor = true;
            this.navItemBrowsePhones.AppearanceHotTracked.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowsePhones.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemBrowsePhones.AppearanceHotTracked.Options.UseFont = true;
            this.navItemBrowsePhones.AppearanceHotTracked.Options.UseForeColor = true;
            this.navItemBrowsePhones.AppearancePressed.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowsePhones.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemBrowsePhones.AppearancePressed.Options.UseFont = true;
            this.navItemBrowsePhones.AppearancePressed.Options.UseForeColor = true;
            this.navItemBrowsePhones.Caption = "Browse";
            this.navItemBrowsePhones.Hint = "Browse phone call records";
            this.navItemBrowsePhones.LargeImage = global::NorlaVio.Properties.Resources.PhoneBook;
            this.navItemBrowsePhones.Name = "navItemBrowsePhones";
            this.navItemBrowsePhones.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemBrowsePhones_LinkClicked);
            // 
            // navItemAddPhone
            // 
            this.navItemAddPhone.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddPhone.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navItemAddPhone.Appearance.Options.UseFont = true;
            this.navItemAddPhone.Appearance.Options.UseForeColor = true;
            this.navItemAddPhone.AppearanceHotTracked.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddPhone.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemAddPhone.AppearanceHotTracked.Options.UseFont = true;
            this.navItemAddPhone.AppearanceHotTracked.Options.UseForeColor = true;
            this.navItemAddPhone.AppearancePressed.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddPhone.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemAddPhone.AppearancePressed.Options.UseFont = true;
            this.navItemAddPhone.AppearancePressed.Options.UseForeColor = true;
            this.navItemAddPhone.Caption = "New";
            this.navItemAddPhone.Hint = "Create a new Phone Call record";
            this.navItemAddPhone.LargeImage = global::NorlaVio.Properties.Resources.Phone2;
            this.navItemAddPhone.Name = "navItemAddPhone";
            this.navItemAddPhone.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemAddPhone_LinkClicked);
            // 
            // navSMS
            // 
            this.navSMS.Caption = "SMS";
            this.navSMS.LargeImage = global::NorlaVio.Properties.Resources.SMS32;
            this.navSMS.Name = "navSMS";
            this.navSMS.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navSMS_LinkClicked);
            // 
            // navGrpDocs
            // 
            this.navGrpDocs.Appearance.BackColor = System.Drawing.Color.White;
            this.navGrpDocs.Appearance.BackColor2 = System.Drawing.Color.Peru;
            this.navGrpDocs.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navGrpDocs.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navGrpDocs.Appearance.Options.UseBackColor = true;
            this.navGrpDocs.Appearance.Options.UseFont = true;
            this.navGrpDocs.Appearance.Options.UseForeColor = true;
            this.navGrpDocs.AppearanceBackground.BackColor = System.Drawing.Color.Peru;
            this.navGrpDocs.AppearanceBackground.BackColor2 = System.Drawing.Color.White;
            this.navGrpDocs.AppearanceBackground.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.navGrpDocs.AppearanceBackground.Options.UseBackColor = true;
            this.navGrpDocs.Caption = "Documents";
            this.navGrpDocs.ItemLinks.AddRange(new DevExpress.XtraNavBar.NavBarItemLink[] {
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemBrowseDocs),
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemAddDoc)});
            this.navGrpDocs.LargeImage = global::NorlaVio.Properties.Resources.KnowledgeBase1;
            this.navGrpDocs.Name = "navGrpDocs";
            // 
            // navItemBrowseDocs
            // 
            this.navItemBrowseDocs.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseDocs.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navItemBrowseDocs.Appearance.Options.UseFont = true;
            this.navItemBrowseDocs.Appearance.Options.UseForeColor = true;
            this.navItemBrowseDocs.AppearanceHotTracked.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseDocs.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemBrowseDocs.AppearanceHotTracked.Options.UseFont = true;
            this.navItemBrowseDocs.AppearanceHotTracked.Options.UseForeColor = true;
            this.navItemBrowseDocs.AppearancePressed.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseDocs.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemBrowseDocs.AppearancePressed.Options.UseFont = true;
            this.navItemBrowseDocs.AppearancePressed.Options.UseForeColor = true;
            this.navItemBrowseDocs.Caption = "Browse";
            this.navItemBrowseDocs.Hint = "Browse document records";
            this.navItemBrowseDocs.LargeImage = global::NorlaVio.Properties.Resources.KnowledgeBase1;
            this.navItemBrowseDocs.Name = "navItemBrowseDocs";
            this.navItemBrowseDocs.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemFindDoc_LinkClicked);
            // 
            // navItemAddDoc
            // 
            this.navItemAddDoc.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddDoc.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navItemAddDoc.Appearance.Options.UseFont = true;
            this.navItemAddDoc.Appearance.Options.UseForeColor = true;
            this.navItemAddDoc.AppearanceHotTracked.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddDoc.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemAddDoc.AppearanceHotTracked.Options.UseFont = true;
            this.navItemAddDoc.AppearanceHotTracked.Options.UseForeColor = true;
            this.navItemAddDoc.AppearancePressed.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddDoc.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemAddDoc.AppearancePressed.Options.UseFont = true;
            this.navItemAddDoc.AppearancePressed.Options.UseForeColor = true;
            this.navItemAddDoc.Caption = "New";
            this.navItemAddDoc.Hint = "Create a new Document record";
            this.navItemAddDoc.LargeImage = global::NorlaVio.Properties.Resources.doc03;
            this.navItemAddDoc.Name = "navItemAddDoc";
            this.navItemAddDoc.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemAddDoc_LinkClicked);
            // 
            // navGrpEmployees
            // 
            this.navGrpEmployees.Appearance.BackColor = System.Drawing.Color.White;
            this.navGrpEmployees.Appearance.BackColor2 = System.Drawing.Color.Olive;
            this.navGrpEmployees.Appearance.Options.UseBackColor = true;
            this.navGrpEmployees.AppearanceBackground.BackColor = System.Drawing.Color.Olive;
            this.navGrpEmployees.AppearanceBackground.BackColor2 = System.Drawing.Color.White;
            this.navGrpEmployees.AppearanceBackground.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.navGrpEmployees.AppearanceBackground.Options.UseBackColor = true;
            this.navGrpEmployees.Caption = "People";
            this.navGrpEmployees.ItemLinks.AddRange(new DevExpress.XtraNavBar.NavBarItemLink[] {
            new DevExpress.XtraNavBar.NavBarItemLink(this.navBrowseEmployees),
            new DevExpress.XtraNavBar.NavBarItemLink(this.navNewEmployee)});
            this.navGrpEmployees.LargeImage = global::NorlaVio.Properties.Resources.Crew32;
            this.navGrpEmployees.Name = "navGrpEmployees";
            // 
            // navBrowseEmployees
            // 
            this.navBrowseEmployees.Caption = "Browse";
            this.navBrowseEmployees.LargeImage = global::NorlaVio.Properties.Resources.Employees;
            this.navBrowseEmployees.Name = "navBrowseEmployees";
            this.navBrowseEmployees.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navBrowseEmployees_LinkClicked);
            // 
            // navNewEmployee
            // 
            this.navNewEmployee.Caption = "New";
            this.navNewEmployee.LargeImage = global::NorlaVio.Properties.Resources.worker;
            this.navNewEmployee.Name = "navNewEmployee";
            this.navNewEmployee.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navNewEmployee_LinkClicked);
            // 
            // navGrpRosters
            // 
            this.navGrpRosters.Appearance.BackColor = System.Drawing.Color.White;
            this.navGrpRosters.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(192)))), ((int)(((byte)(255)))));
            this.navGrpRosters.Appearance.Options.UseBackColor = true;
            this.navGrpRosters.AppearanceBackground.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(192)))), ((int)(((byte)(255)))));
            this.navGrpRosters.AppearanceBackground.BackColor2 = System.Drawing.Color.White;
            this.navGrpRosters.AppearanceBackground.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.navGrpRosters.AppearanceBackground.Options.UseBackColor = true;
            this.navGrpRosters.Caption = "Rosters";
            this.navGrpRosters.ItemLinks.AddRange(new DevExpress.XtraNavBar.NavBarItemLink[] {
            new DevExpress.XtraNavBar.NavBarItemLink(this.navRoster),
            new DevExpress.XtraNavBar.NavBarItemLink(this.navAccommodation),
            new DevExpress.XtraNavBar.NavBarItemLink(this.navAllBookings)});
            this.navGrpRosters.LargeImage = global::NorlaVio.Properties.Resources.Roster2;
            this.navGrpRosters.Name = "navGrpRosters";
            // 
            // navRoster
            // 
            this.navRoster.Caption = "Rosters";
            this.navRoster.LargeImage = global::NorlaVio.Properties.Resources.Roster2;
            this.navRoster.Name = "navRoster";
            this.navRoster.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navRoster_LinkClicked);
            // 
            // navAccommodation
            // 
            this.navAccommodation.Caption = "Bookings";
            this.navAccommodation.LargeImage = global::NorlaVio.Properties.Resources.EmpBookings;
            this.navAccommodation.Name = "navAccommodation";
            this.navAccommodation.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navAccommodation_LinkClicked);
            // 
            // navAllBookings
            // 
            this.navAllBookings.Caption = "All Bookings";
            this.navAllBookings.LargeImage = global::NorlaVio.Properties.Resources.booking_icon2;
            this.navAllBookings.Name = "navAllBookings";
            this.navAllBookings.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navAllBookings_LinkClicked);
            // 
            // navItemBrowseInvoices
            // 
            this.navItemBrowseInvoices.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseInvoices.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navItemBrowseInvoices.Appearance.Options.UseFont = true;
            this.navItemBrowseInvoices.Appearance.Options.UseForeColor = true;
            this.navItemBrowseInvoices.AppearanceHotTracked.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseInvoices.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemBrowseInvoices.AppearanceHotTracked.Options.UseFont = true;
            this.navItemBrowseInvoices.AppearanceHotTracked.Options.UseForeColor = true;
            this.navItemBrowseInvoices.AppearancePressed.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseInvoices.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemBrowseInvoices.AppearancePressed.Options.UseFont = true;
            this.navItemBrowseInvoices.AppearancePressed.Options.UseForeColor = true;
            this.navItemBrowseInvoices.Caption = "Browse Invoices";
            this.navItemBrowseInvoices.Hint = "Browse invoice records";
            this.navItemBrowseInvoices.LargeImageIndex = 64;
            this.navItemBrowseInvoices.Name = "navItemBrowseInvoices";
            this.navItemBrowseInvoices.SmallImageIndex = 64;
            this.navItemBrowseInvoices.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemBrowseInvoices_LinkClicked);
            // 
            // navItemBrowseReceipts
            // 
            this.navItemBrowseReceipts.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseReceipts.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navItemBrowseReceipts.Appearance.Options.UseFont = true;
            this.navItemBrowseReceipts.Appearance.Options.UseForeColor = true;
            this.navItemBrowseReceipts.AppearanceHotTracked.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseReceipts.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemBrowseReceipts.AppearanceHotTracked.Options.UseFont = true;
            this.navItemBrowseReceipts.AppearanceHotTracked.Options.UseForeColor = true;
            this.navItemBrowseReceipts.AppearancePressed.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseReceipts.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemBrowseReceipts.AppearancePressed.Options.UseFont = true;
            this.navItemBrowseReceipts.AppearancePressed.Options.UseForeColor = true;
            this.navItemBrowseReceipts.Caption = "Browse Receipts";
            this.navItemBrowseReceipts.Hint = "Browse receipt records";
            this.navItemBrowseReceipts.LargeImageIndex = 65;
            this.navItemBrowseReceipts.Name = "navItemBrowseReceipts";
            this.navItemBrowseReceipts.SmallImageIndex = 65;
            // 
            // navItemAddInvoice
            // 
            this.navItemAddInvoice.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddInvoice.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navItemAddInvoice.Appearance.Options.UseFont = true;
            this.navItemAddInvoice.Appearance.Options.UseForeColor = true;
            this.navItemAddInvoice.AppearanceHotTracked.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddInvoice.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemAddInvoice.AppearanceHotTracked.Options.UseFont = true;
            this.navItemAddInvoice.AppearanceHotTracked.Options.UseForeColor = true;
            this.navItemAddInvoice.AppearancePressed.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddInvoice.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemAddInvoice.AppearancePressed.Options.UseFont = true;
            this.navItemAddInvoice.AppearancePressed.Options.UseForeColor = true;
            this.navItemAddInvoice.Caption = "New Invoice";
            this.navItemAddInvoice.Hint = "Create a new Invoice record";
            this.navItemAddInvoice.Name = "navItemAddInvoice";
            this.navItemAddInvoice.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemAddInvoice_LinkClicked);
            // 
            // navItemAddReceipt
            // 
            this.navItemAddReceipt.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddReceipt.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navItemAddReceipt.Appearance.Options.UseFont = true;
            this.navItemAddReceipt.Appearance.Options.UseForeColor = true;
            this.navItemAddReceipt.AppearanceHotTracked.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddReceipt.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemAddReceipt.AppearanceHotTracked.Options.UseFont = true;
            this.navItemAddReceipt.AppearanceHotTracked.Options.UseForeColor = true;
            this.navItemAddReceipt.AppearancePressed.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddReceipt.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemAddReceipt.AppearancePressed.Options.UseFont = true;
            this.navItemAddReceipt.AppearancePressed.Options.UseForeColor = true;
            this.navItemAddReceipt.Caption = "New Receipt";
            this.navItemAddReceipt.Hint = "Create a new Receipt record";
            this.navItemAddReceipt.LargeImageIndex = 94;
            this.navItemAddReceipt.Name = "navItemAddReceipt";
            this.navItemAddReceipt.SmallImageIndex = 94;
            // 
            // navBItemAddQuote
            // 
            this.navBItemAddQuote.Name = "navBItemAddQuote";
            // 
            // navItemBrowseQuotes
            // 
            this.navItemBrowseQuotes.Name = "navItemBrowseQuotes";
            // 
            // navBarItem1
            // 
            this.navBarItem1.Caption = "navBarItem1";
            this.navBarItem1.Name = "navBarItem1";
            // 
            // navBarItem2
            // 
            this.navBarItem2.Caption = "navBarItem2";
            this.navBarItem2.Name = "navBarItem2";
            // 
            // defaultLookAndFeel
            // 
            this.defaultLookAndFeel.LookAndFeel.SkinName = "Money Twins";
            this.defaultLookAndFeel.LookAndFeel.UseWindowsXPTheme = true;
            // 
            // automaticUpdater1
            // 
            this.automaticUpdater1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.automaticUpdater1.ContainerForm = this;
            this.automaticUpdater1.GUID = "0466e0a7-e750-4f1c-8a40-53791fabc96f";
            this.automaticUpdater1.Location = new System.Drawing.Point(1011, 643);
            this.automaticUpdater1.Name = "automaticUpdater1";
            this.automaticUpdater1.Size = new System.Drawing.Size(16, 16);
            this.automaticUpdater1.TabIndex = 11;
            this.automaticUpdater1.TabStop = false;
            this.automaticUpdater1.UpdateType = wyDay.Controls.UpdateType.OnlyCheck;
            this.automaticUpdater1.WaitBeforeCheckSecs = 5;
            this.automaticUpdater1.wyUpdateCommandline = null;
            this.automaticUpdater1.Cancelled += new System.EventHandler(this.automaticUpdater_Cancelled);
            this.automaticUpdater1.ClosingAborted += new System.EventHandler(this.automaticUpdater_ClosingAborted);
            this.automaticUpdater1.ReadyToBeInstalled += new System.EventHandler(this.automaticUpdater_ReadyToBeInstalled);
            this.automaticUpdater1.UpdateAvailable += new System.EventHandler(this.automaticUpdater_UpdateAvailable);
            this.automaticUpdater1.CheckingFailed += this.automaticUpdater_CheckingFailed;
            this.automaticUpdater1.BeforeChecking += this.automaticUpdater_BeforeChecking;
            this.automaticUpdater1.BeforeDownloading += this.automaticUpdater_BeforeDownloading;
            this.automaticUpdater1.UpToDate += this.automaticUpdater_UpToDate;
            this.automaticUpdater1.DownloadingOrExtractingFailed += this.automaticUpdater_DownloadingOrExtractingFailed;
            // 
            // picLogo
            // 
            this.picLogo.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.picLogo.EditValue = global::NorlaVio.Properties.Resources.NorlavioB_Smaller;
            this.picLogo.Location = new System.Drawing.Point(797, 42);
            this.picLogo.MenuManager = this.barMainManager;
            this.picLogo.Name = "picLogo";
            this.picLogo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
            this.picLogo.Properties.PictureAlignment = System.Drawing.ContentAlignment.MiddleRight;
            this.picLogo.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze;
            this.picLogo.Size = new System.Drawing.Size(233, 30);
            this.picLogo.TabIndex = 17;
            // 
            // btnSafetyHierarchy
            // 
            this.btnSafetyHierarchy.Caption = "Safety Control Hierarchy";
            this.btnSafetyHierarchy.Id = 345;
            this.btnSafetyHierarchy.Name = "btnSafetyHierarchy";
            this.btnSafetyHierarchy.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnSafetyHierarchy_ItemClick);
            // 
            // btnCorrectiveActions
            // 
            this.btnCorrectiveActions.Caption = "Corrective Actions";
            this.btnCorrectiveActions.Id = 346;
            this.btnCorrectiveActions.Name = "btnCorrectiveActions";
            this.btnCorrectiveActions.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnCorrectiveActions_ItemClick);
            // 
            // NorlaVioMain
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 14);
            this.ClientSize = new System.Drawing.Size(1032, 686);
            this.Controls.Add(this.picLogo);
            this.Controls.Add(this.automaticUpdater1);
            this.Controls.Add(this.navMain);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.IsMdiContainer = true;
            this.LookAndFeel.UseWindowsXPTheme = true;
            this.Name = "NorlaVioMain";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "NorlaVio";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.NorlaVioMain_FormClosing);
            this.Load += new System.EventHandler(this.NorlaVioMain_Load);
            this.Shown += new System.EventHandler(this.NorlaVioMain_Shown);
            ((System.ComponentModel.ISupportInitialize)(this.barMainManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemComboBox3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemComboBox1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemComboBox2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemPictureEdit1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.navMain)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsNorlaVioPrefs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsNorlaVioSys)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCommsPrefs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.automaticUpdater1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.picLogo.Properties)).EndInit();
            this.ResumeLayout(false);

        }
    }
}
