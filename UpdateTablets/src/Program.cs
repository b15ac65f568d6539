/*
 * Copies reference data from the business layer into a local SQL Server Compact file,
 * NorlaVioRO.sdf, for one project. Main stores the project ID, loads settings record 1 and calls
 * TransferNorlaVioDataToSDF. That method loads the project, opens one connection and runs the
 * Setup methods in a fixed order before closing the connection. Each Setup method that has
 * statements first deletes every row of its local table and then inserts one row per entity it
 * fetches, so a run replaces the table's contents rather than merging into them. Equipment,
 * employees and project charge rates are limited to the given project, while the other tables take
 * all rows or all active rows. The methods share the sSQL, command and connCETablet fields, so
 * they have to run one after another on the open connection.
 */
namespace UpdateTablets
{
    #region JalnoLor Using Declarations

    using System;
    using System.Collections.Generic;
    using System.Data.SqlServerCe;
    using System.Linq;

    using NorlaVio.BusinessEntities;
    using NorlaVio.BusinessEntities.Constants;
    using NorlaVio.BusinessLogicLayer;
    using DataAccessObject = NorlaVio.DataAccessLayer.DataAccessObject;
    #endregion

    /// <summary>
    /// Class Program.
    /// </summary>
    public class Program
    {
        /// <summary>
        /// The SSQL.
        /// </summary>
        string sSQL = string.Empty;

        /// <summary>
        /// Gets or sets the project.
        /// </summary>
        /// <value>The project.</value>
        private NorlaVio.BusinessEntities.Project Project { get; set; }

        /// <summary>
        /// The jalnolor.
        /// </summary>
        private static NorlaVio.BusinessEntities.JalnoLor_Sy jalnolor = new NorlaVio.BusinessEntities.JalnoLor_Sy();

        /// <summary>
        /// The conn ce tablet.
        /// </summary>
        SqlCeConnection connCETablet;

        /// <summary>
        /// The command.
        /// </summary>
        SqlCeCommand command;

        /// <summary>
        /// The proj ID.
        /// </summary>
        private int projID;

       /// <summary>
       /// The main function.
       /// </summary>
       /// <param name="projectID">The ID of the project.</param>
        public void Main(int projectID)
        {
            // Records the ID in the projID field. The transfer itself works from the projectID
            // argument passed on below, not from this field.
            projID = projectID;
            // Loads the settings record with ID 1 into the static jalnolor field, which is shared
            // by every instance of Program.
            jalnolor = JalnoLor_Sys.FindByID(1);
            this.TransferNorlaVioDataToSDF(projectID);
        }


        /// <summary>
        /// Transfers the norlavio data to SDF.
        /// </summary>
        /// <param name="projID">The ID of the project.</param>
        public void TransferNorlaVioDataToSDF(int projID)
        {
            // Stored in the Project property because SetupStockItems reads Project.StoreID when
            // project stores are in use. This assignment therefore has to come before that call,
            // and a project ID with no record leaves Project null.
            Project = Projects.FindByID(projID);

            // Reloaded here so the transfer has AIDataPath and the rest of settings record 1 even
            // when it is called directly instead of through Main.
            jalnolor = JalnoLor_Sys.FindByID(1);

            // The file name is added straight after AIDataPath with no separator, so AIDataPath
            // needs to end with a path separator. For example, a path ending in a backslash gives
            // that folder plus NorlaVioRO.sdf.
            this.connCETablet = new SqlCeConnection(string.Format("Data Source={0}NorlaVioRO.sdf", jalnolor.AIDataPath));
            // This one connection stays open for all the Setup calls below. Each of them creates
            // its commands on connCETablet and assumes the connection is already open.
            this.connCETablet.Open();

            // Three of these calls receive projID and filter by it. The others copy whole tables
            // or their active rows. SetupStockItems is the only one that depends on state set
            // earlier in this method, namely the Project property.
            this.SetupEquipment(projID);
            this.SetupPreStartIssues();
            this.SetupShifts();
            this.SetupSites();
            this.SetupProjects();
            this.SetupPCRs(projID);
            this.SetupCrews();
            this.SetupEmployees(projID);
            this.SetupCustomers();
            this.SetupLocations();
            this.SetupStockItems();
            this.SetupStockSerials();
            this.SetupStockItemLocations();
            this.SetupStockItemTypes();

            // Closes the single connection opened above once every table has been cleared and
            // refilled.
            this.connCETablet.Close();
        }

        /// <summary>
        /// Setup Project Crews.
        /// </summary>
        private void SetupCrews()
        {
            // Empties the local table first so the inserts below rebuild it completely. Crews
            // removed on the server then leave no rows behind in the file.
            sSQL = "DELETE FROM Crews";
            command = new SqlCeCommand(sSQL, connCETablet);
            command.ExecuteNonQuery();

            // No project filter is applied, so every crew the business layer returns is copied,
            // whichever project it works on.
            List<Crew> lstCrews = Crews.Find();
            foreach (Crew objCrew in lstCrews)
            {
                // A new command is created for each row and stored in the shared command field.
                // The Name column is filled through the @Crew placeholder, so the parameter added
                // for it is called Crew rather than Name.
                sSQL = "INSERT INTO Crews ([ID],[Name],[Supervisor],[CrewType]) VALUES (@ID, @Crew, @Supervisor, @CrewType)";
                command = new SqlCeCommand(sSQL, connCETablet);
                DataAccessObject.AddParameter(command, "ID", objCrew.ID);
                DataAccessObject.AddParameter(command, "Crew", objCrew.Name);
                DataAccessObject.AddParameter(command, "Supervisor", objCrew.Supervisor);
                DataAccessObject.AddParameter(command, "CrewType", objCrew.CrewType);
                // Runs one insert per crew. Values are passed as the entity holds them, with no
                // cutting to length.
                command.ExecuteNonQuery();
            }
        }

        /// <summary>
        /// Setup Project Customers.
        /// </summary>
        private void SetupCustomers()
        {
            // Clears the Customers table so it holds only what this run inserts.
            sSQL = "DELETE FROM Customers";
            command = new SqlCeCommand(sSQL, connCETablet);
            command.ExecuteNonQuery();

            // All customers are fetched, not only those tied to the project being transferred.
            List<Customer> lstCustomers = Customers.Find();
            foreach (Customer objCust in lstCustomers)
            {
                // All 34 values go in unchanged. Unlike the equipment and employee inserts,
                // nothing here is cut to a column length, so each value must already fit its
                // column. Longtitude is spelled the same way in the column, the placeholder and
                // the property, so renaming any one of them alone breaks the match.
                sSQL = "INSERT INTO Customers ([ID],[ClientID],[AccountCode],[CustCode],[ClientCode],[MainName],[Company],[Surname],[FirstNames],[Addr1],[Addr2],[Suburb],[PostCode],[State],[Country],[WorkPhone],[HomePhone],[Mobile],[Fax],[Email],[Skype],[Twitter],[Facebook],[CustCategory],[CustType],[MarketType],[Account],[Credit],[AccountOnHold],[GLAccount],[PriceCode],[Active],[Longtitude],[Latitude]) VALUES (@ID, @ClientID, @AccountCode, @CustCode, @ClientCode, @MainName, @Company, @Surname, @FirstNames, @Addr1, @Addr2, @Suburb, @PostCode, @State, @Country, @WorkPhone, @HomePhone, @Mobile, @Fax, @Email, @Skype, @Twitter, @Facebook, @CustCategory, @CustType, @MarketType, @Account, @Credit, @AccountOnHold, @GLAccount, @PriceCode, @Active, @Longtitude, @Latitude)";
                command = new SqlCeCommand(sSQL, connCETablet);
                DataAccessObject.AddParameter(command, "ID", objCust.ID);
                DataAccessObject.AddParameter(command, "ClientID", objCust.ClientID);
                DataAccessObject.AddParameter(command, "AccountCode", objCust.AccountCode);
                DataAccessObject.AddParameter(command, "CustCode", objCust.CustCode);
                DataAccessObject.AddParameter(command, "ClientCode", objCust.ClientCode);
                DataAccessObject.AddParameter(command, "MainName", objCust.MainName);
                DataAccessObject.AddParameter(command, "Company", objCust.Company);
                DataAccessObject.AddParameter(command, "Surname", objCust.Surname);
                DataAccessObject.AddParameter(command, "FirstNames", objCust.FirstNames);
                DataAccessObject.AddParameter(command, "Addr1", objCust.Addr1);
                DataAccessObject.AddParameter(command, "Addr2", objCust.Addr2);
                DataAccessObject.AddParameter(command, "Suburb", objCust.Suburb);
                DataAccessObject.AddParameter(command, "PostCode", objCust.PostCode);
                DataAccessObject.AddParameter(command, "State", objCust.State);
                DataAccessObject.AddParameter(command, "Country", objCust.Country);
                DataAccessObject.AddParameter(command, "WorkPhone", objCust.WorkPhone);
                DataAccessObject.AddParameter(command, "HomePhone", objCust.HomePhone);
                DataAccessObject.AddParameter(command, "Mobile", objCust.Mobile);
                DataAccessObject.AddParameter(command, "Fax", objCust.Fax);
                DataAccessObject.AddParameter(command, "Email", objCust.Email);
                DataAccessObject.AddParameter(command, "Skype", objCust.Skype);
                DataAccessObject.AddParameter(command, "Twitter", objCust.Twitter);
                DataAccessObject.AddParameter(command, "Facebook", objCust.Facebook);
                DataAccessObject.AddParameter(command, "CustCategory", objCust.CustCategory);
                DataAccessObject.AddParameter(command, "CustType", objCust.CustType);
                DataAccessObject.AddParameter(command, "MarketType", objCust.MarketType);
                DataAccessObject.AddParameter(command, "Account", objCust.Account);
                DataAccessObject.AddParameter(command, "Credit", objCust.Credit);
                DataAccessObject.AddParameter(command, "AccountOnHold", objCust.AccountOnHold);
                DataAccessObject.AddParameter(command, "GLAccount", objCust.GLAccount);
                DataAccessObject.AddParameter(command, "PriceCode", objCust.PriceCode);
                DataAccessObject.AddParameter(command, "Active", objCust.Active);
                DataAccessObject.AddParameter(command, "Longtitude", objCust.Longtitude);
                DataAccessObject.AddParameter(command, "Latitude", objCust.Latitude);
                // One insert per customer, run on the shared open connection.
                command.ExecuteNonQuery();
            }
        }

        /// <summary>
        /// Setups Equipments.
        /// </summary>
        /// <param name="projID">The ID of the project.</param>
        private void SetupEquipment(int projID)
        {
            // Clears the local Equipment table before the project's equipment is written back into
            // it.
            sSQL = "DELETE FROM Equipment";
            command = new SqlCeCommand(sSQL, connCETablet);
            command.ExecuteNonQuery();

            // Only equipment linked to this project through ProjectEquipment rows is copied. Each
            // link produces one lookup and one insert, so two links to the same EquipID give two
            // inserts of the same record.
            List<ProjectEquipment> lstProjectEquip = ProjectEquipments.FindBy(ProjectEquipmentFields.ProjectID, projID);

            foreach (ProjectEquipment itm in lstProjectEquip)
            {
                // The full equipment record is read through the link's EquipID, and all inserted
                // values come from this record rather than from the link row. A link to equipment
                // no longer on the server returns null and is skipped, as SetupEmployees does.
                Equipment Equip = Equipments.FindByID(itm.EquipID);
                if (Equip == null) { continue; }
                // The column list has 49 entries. CustomerID and ClientID are both copied from the
                // equipment record itself.
                sSQL = "INSERT INTO Equipment ([ID],[ParentID],[PlantID],[SerialNum],[CustomerID],[ClientID],[Descrip],[Brand],[Model],[EquipStatus],[EquipType],[EquipCategory],[Location],[Department],[GLCode],[Active],[IsVehicle],[NextContact],[InspectionDate],[CertificationDate],[InsuranceDate],[TestDate],[Longtitude],[Latitude],[Notes],[VIN],[EngineNum],[RegoDate],[PermitDate],[RegoNum],[CurrentHours],[CurrentKlms],[MaintIntervalHours],[MaintIntervalKlms],[LastServicedHours],[LastServicedKlms],[Address],[Suburb],[State],[PostCode],[ChargeRate1],[ChargeRate2],[ChargeRate3],[ChargeRate4],[ChargeRate5],[ChargeRate6],[ChargeRate7],[ChargeRate8],[InstallCheckList]) VALUES (@ID, @ParentID, @PlantID, @SerialNum, @CustomerID, @ClientID,@Descrip, @Brand, @Model, @EquipStatus, @EquipType, @EquipCategory, @Location, @Department, @GLCode, @Active, @IsVehicle, @NextContact, @InspectionDate, @CertificationDate, @InsuranceDate, @TestDate, @Longtitude, @Latitude, @Notes, @VIN, @EngineNum, @RegoDate, @PermitDate, @RegoNum, @CurrentHours, @CurrentKlms, @MaintIntervalHours, @MaintIntervalKlms, @LastServicedHours, @LastServicedKlms, @Address, @Suburb, @State, @PostCode, @ChargeRate1, @ChargeRate2, @ChargeRate3, @ChargeRate4, @ChargeRate5, @ChargeRate6, @ChargeRate7, @ChargeRate8, @InstallCheckList)";
                command = new SqlCeCommand(sSQL, connCETablet);
                DataAccessObject.AddParameter(command, "ID", Equip.ID);
                DataAccessObject.AddParameter(command, "ParentID", Equip.ParentID);
                DataAccessObject.AddParameter(command, "PlantID", Equip.PlantID);
                DataAccessObject.AddParameter(command, "SerialNum", Equip.SerialNum);
                DataAccessObject.AddParameter(command, "CustomerID", Equip.CustomerID);
                DataAccessObject.AddParameter(command, "ClientID", Equip.ClientID);
                // Cutting rule used throughout this class: a value shorter than the limit is
                // passed as it is, otherwise its first limit characters are passed. With a limit
                // of 200, a 250-character description becomes its first 200 characters, and one of
                // exactly 200 goes through Substring unchanged. Reading Length requires these
                // strings to be non-null.
                if (Equip.Descrip.Length < 200) { DataAccessObject.AddParameter(command, "Descrip", Equip.Descrip); }
                else { DataAccessObject.AddParameter(command, "Descrip", Equip.Descrip.Substring(0, 200)); }
                // Brand and Model are each capped at 100 characters by the same rule.
                if (Equip.Brand.Length < 100) { DataAccessObject.AddParameter(command, "Brand", Equip.Brand); }
                else { DataAccessObject.AddParameter(command, "Brand", Equip.Brand.Substring(0, 100)); }
                if (Equip.Model.Length < 100) { DataAccessObject.AddParameter(command, "Model", Equip.Model); }
                else { DataAccessObject.AddParameter(command, "Model", Equip.Model.Substring(0, 100)); }
                // Status, type, category and the codes below are passed without any length check.
                DataAccessObject.AddParameter(command, "EquipStatus", Equip.EquipStatus);
                DataAccessObject.AddParameter(command, "EquipType", Equip.EquipType);
                DataAccessObject.AddParameter(command, "EquipCategory", Equip.EquipCategory);
                DataAccessObject.AddParameter(command, "Location", Equip.Location);
                DataAccessObject.AddParameter(command, "Department", Equip.Department);
                DataAccessObject.AddParameter(command, "GLCode", Equip.GLCode);
                DataAccessObject.AddParameter(command, "Active", Equip.Active);
                DataAccessObject.AddParameter(command, "IsVehicle", Equip.IsVehicle);
                // The contact and inspection-related dates go in exactly as the equipment record
                // holds them.
                DataAccessObject.AddParameter(command, "NextContact", Equip.NextContact);
                DataAccessObject.AddParameter(command, "InspectionDate", Equip.InspectionDate);
                DataAccessObject.AddParameter(command, "CertificationDate", Equip.CertificationDate);
                DataAccessObject.AddParameter(command, "InsuranceDate", Equip.InsuranceDate);
                DataAccessObject.AddParameter(command, "TestDate", Equip.TestDate);
                DataAccessObject.AddParameter(command, "Longtitude", Equip.Longtitude);
                DataAccessObject.AddParameter(command, "Latitude", Equip.Latitude);
                if (Equip.Notes.Length < 4000) { DataAccessObject.AddParameter(command, "Notes", Equip.Notes); }
                else { DataAccessObject.AddParameter(command, "Notes", Equip.Notes.Substring(0, 3500)); }
                DataAccessObject.AddParameter(command, "VIN", Equip.VIN);
                DataAccessObject.AddParameter(command, "EngineNum", Equip.EngineNum);
                DataAccessObject.AddParameter(command, "RegoDate", Equip.RegoDate);
                DataAccessObject.AddParameter(command, "PermitDate", Equip.PermitDate);
                DataAccessObject.AddParameter(command, "RegoNum", Equip.RegoNum);
                DataAccessObject.AddParameter(command, "CurrentHours", Equip.CurrentHours);
                // The three Klms columns take their values from properties spelled out as
                // Kilometres, so the placeholder names and property names differ here.
                DataAccessObject.AddParameter(command, "CurrentKlms", Equip.CurrentKilometres);
                DataAccessObject.AddParameter(command, "MaintIntervalHours", Equip.MaintIntervalHours);
                DataAccessObject.AddParameter(command, "MaintIntervalKlms", Equip.MaintIntervalKilometres);
                DataAccessObject.AddParameter(command, "LastServicedHours", Equip.LastServicedHours);
                DataAccessObject.AddParameter(command, "LastServicedKlms", Equip.LastServicedKilometres);
                // These charge-rate parameters are added before the address ones, although the
                // column list has them the other way round. Each value is matched to the
                // placeholder carrying its name, so keep the names in step with the SQL text.
                DataAccessObject.AddParameter(command, "ChargeRate1", Equip.ChargeRate1);
                DataAccessObject.AddParameter(command, "ChargeRate2", Equip.ChargeRate2);
                DataAccessObject.AddParameter(command, "ChargeRate3", Equip.ChargeRate3);
                DataAccessObject.AddParameter(command, "ChargeRate4", Equip.ChargeRate4);
                DataAccessObject.AddParameter(command, "ChargeRate5", Equip.ChargeRate5);
                DataAccessObject.AddParameter(command, "ChargeRate6", Equip.ChargeRate6);
                DataAccessObject.AddParameter(command, "ChargeRate7", Equip.ChargeRate7);
                DataAccessObject.AddParameter(command, "ChargeRate8", Equip.ChargeRate8);
                // Address and Suburb are capped at 50 characters.
                if (Equip.Address.Length < 50) { DataAccessObject.AddParameter(command, "Address", Equip.Address); }
                else { DataAccessObject.AddParameter(command, "Address", Equip.Address.Substring(0, 50)); }
                if (Equip.Suburb.Length < 50) { DataAccessObject.AddParameter(command, "Suburb", Equip.Suburb); }
                else { DataAccessObject.AddParameter(command, "Suburb", Equip.Suburb.Substring(0, 50)); }
                // State is held to 3 characters and PostCode, below, to 5, using the same
                // shorter-than-limit rule.
                if (Equip.State.Length < 3) { DataAccessObject.AddParameter(command, "State", Equip.State); }
                else { DataAccessObject.AddParameter(command, "State", Equip.State.Substring(0, 3)); }
                if (Equip.PostCode.Length < 5) { DataAccessObject.AddParameter(command, "PostCode", Equip.PostCode); }
                else { DataAccessObject.AddParameter(command, "PostCode", Equip.PostCode.Substring(0, 5)); }
                DataAccessObject.AddParameter(command, "InstallCheckList", Equip.InstallCheckList);

                // One insert per linked piece of equipment whose record was found.
                command.ExecuteNonQuery();
            }
        }

        /// <summary>
        /// Setup Employees.
        /// </summary>
        /// <param name="projID">The ID of the project.</param>
        private void SetupEmployees(int projID)
        {
            // Clears the local Employees table before the project's staff are written back into
            // it.
            sSQL = "DELETE FROM Employees";
            command = new SqlCeCommand(sSQL, connCETablet);
            command.ExecuteNonQuery();

            // Fetches the ProjectEmployee link rows for this project. Each link carries an EmpID
            // that is resolved to the full employee record below.
            List<ProjectEmployee> lstProjectEmps = ProjectEmployees.FindBy(ProjectEmployeeFields.ProjectID, projID);
            foreach (ProjectEmployee objProjectEmp in lstProjectEmps)
            {
                Employee Empl = Employees.FindByID(objProjectEmp.EmpID);
                // Links to an employee that no longer exists, or to one whose Active flag is
                // false, are skipped. The local table therefore holds only active staff linked to
                // this project.
                if (Empl != null && Empl.Active)
                {
                    // The column list has 42 entries. All values come from the full Employee
                    // record, not from the link row.
                    sSQL = "INSERT INTO Employees ([ID],[EmpCode],[Surname],[FirstNames],[AKA],[Sex],[DoB],[Active],[Password],[SecurityLevel],[Crew],[Department],[Supervisor],[Email],[Mobile],[Home],[Address],[Suburb],[PostCode],[NextOfKin],[KinRelationship],[KinHome],[KinMobile],[KinWork],[KinAddress], [Allergies],[Medications],[CostRate], [ChargeRate1],[ChargeRate2],[ChargeRate3],[ChargeRate4],[ChargeRate5], [ChargeRate6],[ChargeRate7],[ChargeRate8], [Skype],[Twitter],[Facebook], [LinkedIn], [Permissions], [RoleID]) VALUES (@ID, @EmpCode, @Surname, @FirstNames, @AKA, @Sex, @DoB, @Active, @Password, @SecurityLevel, @Crew, @Department, @Supervisor, @Email, @Mobile, @Home, @Address, @Suburb, @PostCode, @NextOfKin, @KinRelationship, @KinHome, @KinMobile, @KinWork, @KinAddress, @Allergies, @Medications, @CostRate, @ChargeRate1, @ChargeRate2, @ChargeRate3, @ChargeRate4, @ChargeRate5, @ChargeRate6, @ChargeRate7, @ChargeRate8, @Skype, @Twitter, @Facebook, @LinkedIn, @Permissions, @RoleID)";
                
                    command = new SqlCeCommand(sSQL, connCETablet);
                    DataAccessObject.AddParameter(command, "ID", Empl.ID);
                    DataAccessObject.AddParameter(command, "EmpCode", Empl.EmpCode);
                    DataAccessObject.AddParameter(command, "Surname", Empl.Surname);
                    DataAccessObject.AddParameter(command, "FirstNames", Empl.FirstNames);
                    // AKA is capped at 100 characters. Email, Mobile, Home, Address, Suburb,
                    // Allergies and Medications below are capped in the same way.
                    if (Empl.AKA.Length < 100) { DataAccessObject.AddParameter(command, "AKA", Empl.AKA); }
                    else { DataAccessObject.AddParameter(command, "AKA", Empl.AKA.Substring(0, 100)); }
                    DataAccessObject.AddParameter(command, "Sex", Empl.Sex);
                    DataAccessObject.AddParameter(command, "DoB", Empl.DoB);
                    DataAccessObject.AddParameter(command, "Active", Empl.Active);
                    DataAccessObject.AddParameter(command, "Password", Empl.Password);
                    DataAccessObject.AddParameter(command, "SecurityLevel", Empl.SecurityLevel);
                    DataAccessObject.AddParameter(command, "Crew", Empl.Crew);
                    DataAccessObject.AddParameter(command, "Department", Empl.Department);
                    DataAccessObject.AddParameter(command, "Supervisor", Empl.Supervisor);
                    if (Empl.Email.Length < 200) { DataAccessObject.AddParameter(command, "Email", Empl.Email); }
                    else { DataAccessObject.AddParameter(command, "Email", Empl.Email.Substring(0, 200)); }
                    // Mobile and Home are each held to 15 characters. For example, a 20-character
                    // number keeps only its first 15.
                    if (Empl.Mobile.Length < 15) { DataAccessObject.AddParameter(command, "Mobile", Empl.Mobile); }
                    else { DataAccessObject.AddParameter(command, "Mobile", Empl.Mobile.Substring(0, 15)); }
                    if (Empl.Home.Length < 15) { DataAccessObject.AddParameter(command, "Home", Empl.Home); }
                    else { DataAccessObject.AddParameter(command, "Home", Empl.Home.Substring(0, 15)); }
                    if (Empl.Address.Length < 100) { DataAccessObject.AddParameter(command, "Address", Empl.Address); }
                    else { DataAccessObject.AddParameter(command, "Address", Empl.Address.Substring(0, 100)); }
                    if (Empl.Suburb.Length < 50) { DataAccessObject.AddParameter(command, "Suburb", Empl.Suburb); }
                    else { DataAccessObject.AddParameter(command, "Suburb", Empl.Suburb.Substring(0, 50)); }
                    if (Empl.PostCode.Length < 5) { DataAccessObject.AddParameter(command, "PostCode", Empl.PostCode); }
                    else { DataAccessObject.AddParameter(command, "PostCode", Empl.PostCode.Substring(0, 4)); }
                    // The next-of-kin fields, like the names and codes above, go in without a
                    // length check.
                    DataAccessObject.AddParameter(command, "NextOfKin", Empl.NextOfKin);
                    DataAccessObject.AddParameter(command, "KinRelationship", Empl.KinRelationship);
                    DataAccessObject.AddParameter(command, "KinHome", Empl.KinHome);
                    DataAccessObject.AddParameter(command, "KinMobile", Empl.KinMobile);
                    DataAccessObject.AddParameter(command, "KinWork", Empl.KinWork);
                    DataAccessObject.AddParameter(command, "KinAddress", Empl.KinAddress);
                    if (Empl.Allergies.Length < 200) { DataAccessObject.AddParameter(command, "Allergies", Empl.Allergies); }
                    else { DataAccessObject.AddParameter(command, "Allergies", Empl.Allergies.Substring(0, 200)); }
                    if (Empl.Medications.Length < 200) { DataAccessObject.AddParameter(command, "Medications", Empl.Medications); }
                    else { DataAccessObject.AddParameter(command, "Medications", Empl.Medications.Substring(0, 200)); }
                    // The cost rate and the eight charge rates are copied as numbers with no
                    // conversion.
                    DataAccessObject.AddParameter(command, "CostRate", Empl.CostRate);
                    DataAccessObject.AddParameter(command, "ChargeRate1", Empl.ChargeRate1);
                    DataAccessObject.AddParameter(command, "ChargeRate2", Empl.ChargeRate2);
                    DataAccessObject.AddParameter(command, "ChargeRate3", Empl.ChargeRate3);
                    DataAccessObject.AddParameter(command, "ChargeRate4", Empl.ChargeRate4);
                    DataAccessObject.AddParameter(command, "ChargeRate5", Empl.ChargeRate5);
                    DataAccessObject.AddParameter(command, "ChargeRate6", Empl.ChargeRate6);
                    DataAccessObject.AddParameter(command, "ChargeRate7", Empl.ChargeRate7);
                    DataAccessObject.AddParameter(command, "ChargeRate8", Empl.ChargeRate8);
                    DataAccessObject.AddParameter(command, "Skype", Empl.Skype);
                    DataAccessObject.AddParameter(command, "Twitter", Empl.Twitter);
                    DataAccessObject.AddParameter(command, "Facebook", Empl.Facebook);
                    DataAccessObject.AddParameter(command, "LinkedIn", Empl.LinkedIn);
                    DataAccessObject.AddParameter(command, "Permissions", Empl.Permissions);
                    DataAccessObject.AddParameter(command, "RoleID", Empl.RoleID);

                    // One insert per active employee linked to the project.
                    command.ExecuteNonQuery();
                }
            }
        }

        /// <summary>
        /// Setup Locations.
        /// </summary>
        private void SetupLocations()
        {
        }

        /// <summary>
        /// Setup Project ChargeRates.
        /// </summary>
        /// <param name="projID">The ID of the project.</param>
        private void SetupPCRs(int projID)
        {
            // Clears the local ProjectChargeRates table.
            sSQL = "DELETE FROM ProjectChargeRates";
            command = new SqlCeCommand(sSQL, connCETablet);
            command.ExecuteNonQuery();

            // Only charge rates whose ProjectID equals the ID passed in are fetched.
            List<ProjectChargeRate> lstPCR = ProjectChargeRates.FindBy(ProjectChargeRateFields.ProjectID, projID);
            foreach (ProjectChargeRate objPCR in lstPCR)
            {
                // All seven values, including LinkedCharge and LinkedQty, are copied without
                // change or length checks.
                sSQL = "INSERT INTO ProjectChargeRates ([ID],[ProjectID],[RateName],[ChargeRate],[ClientID],[LinkedCharge],[LinkedQty]) VALUES (@ID, @ProjectID, @RateName, @ChargeRate, @ClientID, @LinkedCharge, @LinkedQty)";
                command = new SqlCeCommand(sSQL, connCETablet);
                DataAccessObject.AddParameter(command, "ID", objPCR.ID);
                DataAccessObject.AddParameter(command, "ProjectID", objPCR.ProjectID);
                DataAccessObject.AddParameter(command, "RateName", objPCR.RateName);
                DataAccessObject.AddParameter(command, "ChargeRate", objPCR.ChargeRate);
                DataAccessObject.AddParameter(command, "ClientID", objPCR.ClientID);
                DataAccessObject.AddParameter(command, "LinkedCharge", objPCR.LinkedCharge);
                DataAccessObject.AddParameter(command, "LinkedQty", objPCR.LinkedQty);

                command.ExecuteNonQuery();
            }
        }


        /// <summary>
        /// Setup Project PreStart Issues.
        /// </summary>
        private void SetupPreStartIssues()
        {
            // Clears the local PreStartIssues table.
            sSQL = "DELETE FROM PreStartIssues";
            command = new SqlCeCommand(sSQL, connCETablet);
            command.ExecuteNonQuery();

            // The query asks for issues whose Active field is true, so issues switched off on the
            // server are not sent to the file.
            List<PreStartIssue> lstIssues = PreStartIssues.FindBy(PreStartIssueFields.Active, true);
            foreach (PreStartIssue objItem in lstIssues)
            {
                sSQL = "INSERT INTO PreStartIssues ([ID],[Title],[Description],[Severity],[ReportForService],[Active],[DocID]) VALUES (@ID, @Title, @Description, @Severity, @ReportForService, @Active, @DocID)";
                command = new SqlCeCommand(sSQL, connCETablet);
                DataAccessObject.AddParameter(command, "ID", objItem.ID);
                // Title is capped at 150 characters and Description at 200, both by the
                // shorter-than-limit rule.
                if (objItem.Title.Length < 150) { DataAccessObject.AddParameter(command, "Title", objItem.Title); }
                else { DataAccessObject.AddParameter(command, "Title", objItem.Title.Substring(0, 150)); }
                if (objItem.Description.Length < 200) { DataAccessObject.AddParameter(command, "Description", objItem.Description); }
                else { DataAccessObject.AddParameter(command, "Description", objItem.Description.Substring(0, 200)); }
                DataAccessObject.AddParameter(command, "Severity", objItem.Severity);
                DataAccessObject.AddParameter(command, "ReportForService", objItem.ReportForService);
                DataAccessObject.AddParameter(command, "Active", objItem.Active);
                // DocID is copied as it is, with no lookup of the document it refers to.
                DataAccessObject.AddParameter(command, "DocID", objItem.DocID);

                command.ExecuteNonQuery();
            }
        }

        /// <summary>
        /// Setup Project Project.
        /// </summary>
        private void SetupProjects()
        {
            // Clears the local Projects table.
            sSQL = "DELETE FROM Projects";
            command = new SqlCeCommand(sSQL, connCETablet);
            command.ExecuteNonQuery();

            // Every project is copied, not only the one this transfer was started for.
            List<Project> lstProjects = Projects.Find();
            foreach (Project objproj in lstProjects)
            {
                // The LarbourChargeRate column and placeholder take their value from the
                // LabourChargeRate property. The spelling must match the column name in the local
                // file.
                sSQL = "INSERT INTO Projects ([ID],[ProjectNum],[DateRaised],[Description],[Status],[ClientID],[ContactName],[SiteID],[PurchaseOrder],[POValue],[PODate],[Supervisor],[TargetCompletion],[FinishDate],[LarbourChargeRate],[EquipChargeRate],[LabourTotal],[EquipTotal],[MaterialsTotal],[AccommodationTotal],[TravelTotal],[MealsTotal],[AllTotal],[Comments])VALUES (@ID, @ProjectNum, @DateRaised, @Description, @Status, @ClientID, @ContactName, @SiteID, @PurchaseOrder, @POValue, @PODate, @Supervisor, @TargetCompletion, @FinishDate, @LarbourChargeRate, @EquipChargeRate, @LabourTotal, @EquipTotal, @MaterialsTotal, @AccommodationTotal, @TravelTotal, @MealsTotal, @AllTotal, @Comments)";
                command = new SqlCeCommand(sSQL, connCETablet);
                DataAccessObject.AddParameter(command, "ID", objproj.ID);
                DataAccessObject.AddParameter(command, "ProjectNum", objproj.ProjectNum);
                DataAccessObject.AddParameter(command, "DateRaised", objproj.DateRaised);
                // Description is capped at 100 characters.
                if (objproj.Description.Length < 100) { DataAccessObject.AddParameter(command, "Description", objproj.Description); }
                else { DataAccessObject.AddParameter(command, "Description", objproj.Description.Substring(0, 100)); }
                DataAccessObject.AddParameter(command, "Status", objproj.Status);
                DataAccessObject.AddParameter(command, "ClientID", objproj.ClientID);
                // ContactName on the project holds a numeric contact ID. A value above zero is
                // looked up and written as the contact's FirstNames, one space, then Surname. Zero
                // or below writes a single space instead.
                if (objproj.ContactName > 0)
                {
                    Contact objContact = Contacts.FindByID(objproj.ContactName);
                    if (objContact != null)
                    {
                        DataAccessObject.AddParameter(command, "ContactName", string.Format("{0} {1}", objContact.FirstNames, objContact.Surname));
                    }
                    else
                    {
                        // An ID that finds no contact also writes a single space, so the column
                        // always receives a value.
                        DataAccessObject.AddParameter(command, "ContactName", " ");
                    }
                }
                else
                {
                    DataAccessObject.AddParameter(command, "ContactName", " ");
                }

                DataAccessObject.AddParameter(command, "SiteID", objproj.SiteID);
                DataAccessObject.AddParameter(command, "PurchaseOrder", objproj.PurchaseOrder);
                // The purchase-order and date fields are passed exactly as the project record
                // holds them.
                DataAccessObject.AddParameter(command, "POValue", objproj.POValue);
                DataAccessObject.AddParameter(command, "PODate", objproj.PODate);
                DataAccessObject.AddParameter(command, "Supervisor", objproj.Supervisor);
                DataAccessObject.AddParameter(command, "TargetCompletion", objproj.TargetCompletion);
                DataAccessObject.AddParameter(command, "FinishDate", objproj.FinishDate);
                DataAccessObject.AddParameter(command, "LarbourChargeRate", objproj.LabourChargeRate);
                DataAccessObject.AddParameter(command, "EquipChargeRate", objproj.EquipChargeRate);
                // The cost totals are copied as stored on the server and are not recalculated
                // here.
                DataAccessObject.AddParameter(command, "LabourTotal", objproj.LabourTotal);
                DataAccessObject.AddParameter(command, "EquipTotal", objproj.EquipTotal);
                DataAccessObject.AddParameter(command, "MaterialsTotal", objproj.MaterialsTotal);
                DataAccessObject.AddParameter(command, "AccommodationTotal", objproj.AccommodationTotal);
                DataAccessObject.AddParameter(command, "TravelTotal", objproj.TravelTotal);
                DataAccessObject.AddParameter(command, "MealsTotal", objproj.MealsTotal);
                DataAccessObject.AddParameter(command, "AllTotal", objproj.AllTotal);
                // Comments are capped at 4000 characters.
                if (objproj.Comments.Length < 4000) { DataAccessObject.AddParameter(command, "Comments", objproj.Comments); }
                else { DataAccessObject.AddParameter(command, "Comments", objproj.Comments.Substring(0, 4000)); }

                command.ExecuteNonQuery();
            }
        }

        /// <summary>
        /// Setup Shifts.
        /// </summary>
        private void SetupShifts()
        {
            // Clears the local Shifts table.
            sSQL = "DELETE FROM Shifts";
            command = new SqlCeCommand(sSQL, connCETablet);
            command.ExecuteNonQuery();

            // Only shifts whose Active field is true are fetched.
            List<Shift> lstShifts = Shifts.FindBy(ShiftFields.Active, true);
            foreach (Shift objItem in lstShifts)
            {
                // The start and end values are passed as the entity holds them, alongside the
                // Display and OnRoster flags.
                sSQL = "INSERT INTO Shifts ([ID],[ShiftName],[ShiftStart],[ShiftEnd],[Active],[Display],[OnRoster]) VALUES (@ID, @ShiftName, @ShiftStart, @ShiftEnd, @Active, @Display, @OnRoster)";
                command = new SqlCeCommand(sSQL, connCETablet);
                DataAccessObject.AddParameter(command, "ID", objItem.ID);
                DataAccessObject.AddParameter(command, "ShiftName", objItem.ShiftName);
                DataAccessObject.AddParameter(command, "ShiftStart", objItem.ShiftStart);
                DataAccessObject.AddParameter(command, "ShiftEnd", objItem.ShiftEnd);
                DataAccessObject.AddParameter(command, "Active", objItem.Active);
                DataAccessObject.AddParameter(command, "Display", objItem.Display);
                DataAccessObject.AddParameter(command, "OnRoster", objItem.OnRoster);

                command.ExecuteNonQuery();
            }
        }

        /// <summary>
        /// Setup Sites.
        /// </summary>
        private void SetupSites()
        {
            // The local table is named Site, in the singular, unlike most of the other tables.
            sSQL = "DELETE FROM Site";
            command = new SqlCeCommand(sSQL, connCETablet);
            command.ExecuteNonQuery();

            // All sites are copied, with no filter by customer or project.
            List<Site> lstSites = Sites.Find();
            foreach (Site objSite in lstSites)
            {
                // Four values per site, none of them checked or cut for length.
                sSQL = "INSERT INTO Site ([ID],[CustomerID],[SiteNum],[Description]) VALUES (@ID, @CustomerID, @SiteNum, @Description)";
                    command = new SqlCeCommand(sSQL, connCETablet);
                    DataAccessObject.AddParameter(command, "ID", objSite.ID);
                    DataAccessObject.AddParameter(command, "CustomerID", objSite.CustomerID);
                    DataAccessObject.AddParameter(command, "SiteNum", objSite.SiteNum);
                    DataAccessObject.AddParameter(command, "Description", objSite.Description);
                    command.ExecuteNonQuery();
            }
        }

        /// <summary>
        /// Setup Stock Items.
        /// </summary>
        private void SetupStockItems()
        {
            // Clears the local StockItems table.
            sSQL = "DELETE FROM StockItems";
            command = new SqlCeCommand(sSQL, connCETablet);
            command.ExecuteNonQuery();

            List<StockItem> lstItems;
            // The UseProjectStores preference selects the source list. When it is true, only
            // active items at the project's store with an on-hand quantity above zero are taken.
            // Otherwise every active item is taken, whatever its location or quantity.
            if (Convert.ToBoolean(ProjectPrefs.GetField(ProjectPrefFields.UseProjectStores)))
            {
                // Conditions are given as field, operator and value joined by AND. Reading
                // Project.StoreID here requires Project to have been loaded by
                // TransferNorlaVioDataToSDF.
                lstItems = StockItems.FindBy(StockItemFields.StockLocation, "=", Project.StoreID, "AND", StockItemFields.OnHandQty, ">", "0", "AND", StockItemFields.IsActive, "=", true);
            }
            else
            {
                lstItems = StockItems.FindBy(StockItemFields.IsActive, true);
            }

            foreach (StockItem objitem in lstItems)
            {
                // Only items whose TypeID equals one of the four StockLookup settings are
                // inserted. The settings are read through GetField for each item, up to four reads
                // per item, and the checks stop at the first match.
                if (objitem.TypeID == Convert.ToInt32(JalnoLor_Sys.GetField(JalnoLor_SyFields.StockLookup1)) ||
                    objitem.TypeID == Convert.ToInt32(JalnoLor_Sys.GetField(JalnoLor_SyFields.StockLookup2)) ||
                    objitem.TypeID == Convert.ToInt32(JalnoLor_Sys.GetField(JalnoLor_SyFields.StockLookup3)) ||
                     objitem.TypeID == Convert.ToInt32(JalnoLor_Sys.GetField(JalnoLor_SyFields.StockLookup4)))
                {
                    sSQL = "INSERT INTO StockItems ([ID],[ItemNum],[ParentID],[StockCode],[TypeID],[Description],[Brand],[Model],[Size],[StockLocation],[IsActive],[TrackStock],[Tax],[SupplierID], [SupplierItemCode],[BarCode],[DeptID],[GroupID],[AreaID],[CategoryID],[ItemType],[RRPPrice],[SellPrice],[DiscountPrice],[Price4],[Price5],[Price6],[SpecialPrice], [WebPrice],[OnSpecial],[OnHandQty],[OnOrderQty])  VALUES (@ID,@ItemNum, @ParentID, @StockCode, @TypeID, @Description, @Brand, @Model, @Size, @StockLocation, @IsActive, @TrackStock, @Tax, @SupplierID, @SupplierItemCode, @BarCode, @DeptID, @GroupID, @AreaID, @CategoryID, @ItemType, @RRPPrice, @SellPrice, @DiscountPrice, @Price4, @Price5, @Price6, @SpecialPrice, @WebPrice, @OnSpecial, @OnHandQty, @OnOrderQty)";
                    command = new SqlCeCommand(sSQL, connCETablet);
                    DataAccessObject.AddParameter(command, "ID", objitem.ID);
                    DataAccessObject.AddParameter(command, "ItemNum", objitem.ItemNum);
                    DataAccessObject.AddParameter(command, "ParentID", objitem.ParentID);
                    DataAccessObject.AddParameter(command, "StockCode", objitem.StockCode);
                    DataAccessObject.AddParameter(command, "TypeID", objitem.TypeID);
                    // Double quotes in the description are replaced with backticks. This changes
                    // the Description property of objitem itself, not a copy.
                    if (objitem.Description.Contains('"'))
                    {
                        objitem.Description = objitem.Description.Replace('"', '`');
                    }
                    // The description is cut to 50 characters before it is trimmed, so the stored
                    // value can be shorter than 50. For example, a 60-character text ending its
                    // first 50 characters with a space loses that space as well.
                    if (objitem.Description.Length > 50)
                    {
                        objitem.Description = objitem.Description.Substring(0, 50);
                    }
                    DataAccessObject.AddParameter(command, "Description", objitem.Description.Trim());

                    // Brand and Model are each capped at 50 characters by the shorter-than-limit
                    // rule.
                    if (objitem.Brand.Length < 50) { DataAccessObject.AddParameter(command, "Brand", objitem.Brand); }
                    else { DataAccessObject.AddParameter(command, "Brand", objitem.Brand.Substring(0, 50)); }
                    if (objitem.Model.Length < 50) { DataAccessObject.AddParameter(command, "Model", objitem.Model); }
                    else { DataAccessObject.AddParameter(command, "Model", objitem.Model.Substring(0, 50)); }

                    // Size, location, flags, supplier and category fields go in without checks.
                    DataAccessObject.AddParameter(command, "Size", objitem.Size);
                    DataAccessObject.AddParameter(command, "StockLocation", objitem.StockLocation);
                    DataAccessObject.AddParameter(command, "IsActive", objitem.IsActive);
                    DataAccessObject.AddParameter(command, "TrackStock", objitem.TrackStock);
                    DataAccessObject.AddParameter(command, "Tax", objitem.Tax);
                    DataAccessObject.AddParameter(command, "SupplierID", objitem.SupplierID);
                    DataAccessObject.AddParameter(command, "SupplierItemCode", objitem.SupplierItemCode);
                    DataAccessObject.AddParameter(command, "BarCode", objitem.BarCode);
                    DataAccessObject.AddParameter(command, "DeptID", objitem.DeptID);
                    DataAccessObject.AddParameter(command, "GroupID", objitem.GroupID);
                    DataAccessObject.AddParameter(command, "AreaID", objitem.AreaID);
                    DataAccessObject.AddParameter(command, "CategoryID", objitem.CategoryID);
                    DataAccessObject.AddParameter(command, "ItemType", objitem.ItemType);
                    // All seven price fields and the OnSpecial flag are copied as stored.
                    DataAccessObject.AddParameter(command, "RRPPrice", objitem.RRPPrice);
                    DataAccessObject.AddParameter(command, "SellPrice", objitem.SellPrice);
                    DataAccessObject.AddParameter(command, "DiscountPrice", objitem.DiscountPrice);
                    DataAccessObject.AddParameter(command, "Price4", objitem.Price4);
                    DataAccessObject.AddParameter(command, "Price5", objitem.Price5);
                    DataAccessObject.AddParameter(command, "Price6", objitem.Price6);
                    DataAccessObject.AddParameter(command, "SpecialPrice", objitem.SpecialPrice);
                    DataAccessObject.AddParameter(command, "WebPrice", objitem.WebPrice);
                    DataAccessObject.AddParameter(command, "OnSpecial", objitem.OnSpecial);
                    DataAccessObject.AddParameter(command, "OnHandQty", objitem.OnHandQty);
                    DataAccessObject.AddParameter(command, "OnOrderQty", objitem.OnOrderQty);

                    // One insert per item that passed both the list query and the type filter.
                    command.ExecuteNonQuery();
                }
            }
        }

        /// <summary>
        /// Setup Stock Item Type.
        /// </summary>
        private void SetupStockItemTypes()
        {
            // Clears the local StockItemType table.
            sSQL = "DELETE FROM StockItemType";
            command = new SqlCeCommand(sSQL, connCETablet);
            command.ExecuteNonQuery();

            // Every stock item type is copied, including types that no inserted item uses.
            List<StockItemType> lstItemType = StockItemTypes.Find();
            foreach (StockItemType objItemType in lstItemType)
            {
                // Three values per type, none of them cut for length.
                sSQL = "INSERT INTO StockItemType ([ID],[Description],[UsageType]) VALUES (@ID, @Description, @UsageType)";
                command = new SqlCeCommand(sSQL, connCETablet);
                DataAccessObject.AddParameter(command, "ID", objItemType.ID);
                DataAccessObject.AddParameter(command, "Description", objItemType.Description);
                DataAccessObject.AddParameter(command, "UsageType", objItemType.UsageType);

                command.ExecuteNonQuery();
            }
        }


        /// <summary>
        /// Setup Stock Item Locations.
        /// </summary>
        private void SetupStockItemLocations()
        {
            // Clears the local StockLocation table.
            sSQL = "DELETE FROM StockLocation";
            command = new SqlCeCommand(sSQL, connCETablet);
            command.ExecuteNonQuery();

            // Every stock-location row is copied, not only the rows for items inserted by
            // SetupStockItems.
            List<StockLocation> lstStockLocs = StockLocations.Find();
            foreach (StockLocation objSL in lstStockLocs)
            {
                // Each row pairs a StockItemID and a LocationID with a quantity, all copied as
                // stored.
                sSQL = "INSERT INTO StockLocation ([ID],[StockItemID],[LocationID],[Qty]) VALUES (@ID, @StockItemID, @LocationID, @Qty)";
                command = new SqlCeCommand(sSQL, connCETablet);
                DataAccessObject.AddParameter(command, "ID", objSL.ID);
                DataAccessObject.AddParameter(command, "StockItemID", objSL.StockItemID);
                DataAccessObject.AddParameter(command, "LocationID", objSL.LocationID);
                DataAccessObject.AddParameter(command, "Qty", objSL.Qty);

                command.ExecuteNonQuery();
            }
        }

        /// <summary>
        /// Setup Stock Item Serials.
        /// </summary>
        private void SetupStockSerials()
        {
            // Clears the local StockSerials table.
            sSQL = "DELETE FROM StockSerials";
            command = new SqlCeCommand(sSQL, connCETablet);
            command.ExecuteNonQuery();

            // Every serial record is fetched, whatever its project or location.
            List<StockSerial> lstSerials = StockSerials.Find();
            foreach (StockSerial objSN in lstSerials)
            {
                // The column list has 13 entries. Notes go in uncut here, unlike the equipment
                // notes.
                sSQL = "INSERT INTO StockSerials ([ID],[StockItemID],[StockType],[PurchaseOrderID],[Condition],[AmountUsed],[SerialNumber],[BatchNumber],[SupplierID],[SupplierInvoiceID], [ProjectID],[LocationID],[Notes]) VALUES (@ID, @StockItemID, @StockType, @PurchaseOrderID, @Condition, @AmountUsed, @SerialNumber, @BatchNumber, @SupplierID, @SupplierInvoiceID, @ProjectID, @LocationID, @Notes)";
                command = new SqlCeCommand(sSQL, connCETablet);
                DataAccessObject.AddParameter(command, "ID", objSN.ID);
                DataAccessObject.AddParameter(command, "StockItemID", objSN.StockItemID);
                DataAccessObject.AddParameter(command, "StockType", objSN.StockType);
                DataAccessObject.AddParameter(command, "PurchaseOrderID", objSN.PurchaseOrderID);
                DataAccessObject.AddParameter(command, "Condition", objSN.Condition);
                DataAccessObject.AddParameter(command, "AmountUsed", objSN.AmountUsed);
                DataAccessObject.AddParameter(command, "SerialNumber", objSN.SerialNumber);
                DataAccessObject.AddParameter(command, "BatchNumber", objSN.BatchNumber);
                DataAccessObject.AddParameter(command, "SupplierID", objSN.SupplierID);
                DataAccessObject.AddParameter(command, "SupplierInvoiceID", objSN.SupplierInvoiceID);
                DataAccessObject.AddParameter(command, "ProjectID", objSN.ProjectID);
                DataAccessObject.AddParameter(command, "LocationID", objSN.LocationID);
                DataAccessObject.AddParameter(command, "Notes", objSN.Notes);

                // One insert per serial record, run on the shared open connection.
                command.ExecuteNonQuery();
            }
        }
    }
}
