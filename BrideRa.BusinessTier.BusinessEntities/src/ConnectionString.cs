/*
 * Carries the settings for one organisation's database: server, database name, login, client type,
 * contact email and an active flag. It is a plain property bag with no validation, so any property
 * may be null or empty unless the caller checks it.
 */
using System;

namespace BrideRa.BusinessTier.BusinessEntities
{
    public class ConnectionString : BusinessEntity
    {
        /// <summary>
        /// This ID is a separate field from the inherited Id, so setting one leaves the other
        /// unchanged.
        /// </summary>
        private int _ID;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private string _organisation;
        public string Organisation
        {
            get { return _organisation; }
            set { _organisation = value; }
        }

        private string _OrgCode;
        public string OrgCode
        {
            get { return _OrgCode; }
            set { _OrgCode = value; }
        }

        private string _server;
        public string Server
        {
            get { return _server; }
            set { _server = value; }
        }

        private string _databaseName;
        public string DatabaseName
        {
            get { return _databaseName; }
            set { _databaseName = value; }
        }

        private string _description;
        public string Description
        {
            get { return _description; }
            set { _description = value; }
        }


        private string _username;
        public string Username
        {
            get { return _username; }
            set { _username = value; }
        }

        /// <summary>
        /// The password is kept exactly as assigned, with no transformation in this class.
        /// </summary>
        private string _password;
        public string Password
        {
            get { return _password; }
            set { _password = value; }
        }

        private string _dbClient;
        public string DBClient
        {
            get { return _dbClient; }
            set { _dbClient = value; }
        }

        private string _OrgEmail;
        public string OrgEmail
        {
            get { return _OrgEmail; }
            set { _OrgEmail = value; }
        }

        /// <summary>
        /// Active defaults to false, so a new instance counts as inactive until it is set.
        /// </summary>
        private Boolean _Active;
        public Boolean Active
        {
            get { return _Active; }
            set { _Active = value; }
        }

    }//Class ConnectionString
}
