/*
 * Describes one field mapping: an active flag, an AI form name, table name, field name and integer
 * field index on one side, a WAP data section, field name and field type on the other, plus an
 * AllowUpdate flag and an Action string. All values are stored as assigned; nothing checks that
 * the named form, table or field exists.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class WAPField : BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// Active and AllowUpdate both start false, so a new mapping is inactive and disallows
        /// updates until a caller sets them.
        /// </summary>
        private Boolean _Active;
        private string _AIFormName;
        private string _TableName;
        private string _AIFieldName;
        /// <summary>
        /// Defaults to 0 when unset, so an unset index cannot be told apart from an index
        /// explicitly set to 0.
        /// </summary>
        private int _AIFieldIndex;
        private Boolean _AllowUpdate;
        private string _WAPDataSection;
        private string _WAPFieldName;
        private string _WAPFieldType;
        /// <summary>
        /// Action is free text, with no fixed set of allowed values.
        /// </summary>
        private string _Action;

        public int ID
        {
            set { _ID = value; }
            get { return _ID; }
        }
        public Boolean Active
        {
            set { _Active = value; }
            get { return _Active; }
        }
        public string AIFormName
        {
            set { _AIFormName = value; }
            get { return _AIFormName; }
        }
        public string TableName
        {
            set { _TableName = value; }
            get { return _TableName; }
        }
        public string AIFieldName
        {
            set { _AIFieldName = value; }
            get { return _AIFieldName; }
        }
        public int AIFieldIndex
        {
            set { _AIFieldIndex = value; }
            get { return _AIFieldIndex; }
        }
        public Boolean AllowUpdate
        {
            set { _AllowUpdate = value; }
            get { return _AllowUpdate; }
        }
        public string WAPDataSection
        {
            set { _WAPDataSection = value; }
            get { return _WAPDataSection; }
        }
        public string WAPFieldName
        {
            set { _WAPFieldName = value; }
            get { return _WAPFieldName; }
        }
        public string WAPFieldType
        {
            set { _WAPFieldType = value; }
            get { return _WAPFieldType; }
        }
        public string Action
        {
            set { _Action = value; }
            get { return _Action; }
        }
    }
}
