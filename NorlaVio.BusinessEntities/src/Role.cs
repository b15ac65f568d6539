/*
 * Pairs a role's ID and description with a Constants.Permissions value. The Permissions field has
 * no initializer, so it starts at that type's default value until set, and the setter stores any
 * value unchecked.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for Role
    /// </summary>
    public class Role : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private String _Description = String.Empty;
        public String Description
        {
            get { return _Description; }
            set { _Description = value; }
        }

        private Constants.Permissions _Permissions;
        public Constants.Permissions Permissions
        {
            get { return _Permissions; }
            set { _Permissions = value; }
        }

        public Role() { }
    }
    
    
}
