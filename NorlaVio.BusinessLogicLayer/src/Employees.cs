using System;
using System.Collections.Generic;
using System.Linq;
using WO = NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
	public class Employees
	{
        private const long AdministratorPermission = 67108864L;

        public Employees() 
        {

        }

         /// <summary>
        /// Returns all records.
        /// </summary>
        /// <returns></returns>
		public static List<NorlaVio.BusinessEntities.Employee> Find()
		{
		  return NorlaVio.DataAccessLayer.Employees.SelectAll();
		}
		    
		/// <summary>
        /// Gets a single Employees from the ID.
        /// </summary>
        /// <returns></returns>
		public static NorlaVio.BusinessEntities.Employee FindByID(int ID)
		{
		  return NorlaVio.DataAccessLayer.Employees.SelectById(ID);
		}

        /// <summary>
        /// Gets a single Employees from the code.
        /// </summary>
        /// <returns></returns>
        public static NorlaVio.BusinessEntities.Employee FindByCode(string code)
        {
            return NorlaVio.DataAccessLayer.Employees.SelectByCode(code);
        }

        /// <summary>
        /// Returns a Collection of FieldName.
        /// No Sort order
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.Employee> FindBy(WO.Constants.EmployeeFields fieldName, object value)
		{			
		   return NorlaVio.DataAccessLayer.Employees.SelectBy(fieldName, value);
		}	

		/// <summary>
        /// Returns a Collection of FieldName and OperatorType
        /// No Sort order
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.Employee> FindBy(WO.Constants.EmployeeFields fieldName, string operatorType, object value)
		{			
		   return NorlaVio.DataAccessLayer.Employees.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Returns a Collection of two Field Name
		/// No sort order
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		/// <param name="fieldName2"></param>
		/// <param name="operatorType2"></param>
		/// <param name="value2"></param>
		/// <returns></returns>
		public static List<NorlaVio.BusinessEntities.Employee> FindBy(WO.Constants.EmployeeFields fieldName, string operatorType, object value, WO.Constants.EmployeeFields fieldName2, string operatorType2, object value2)
		{			
		   return NorlaVio.DataAccessLayer.Employees.SelectBy(fieldName, operatorType, value, fieldName2, operatorType2, value2);
		}	

		/// <summary>
        /// Returns a Collection of FieldName.
        /// Sorted by the sortfield
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.Employee> FindBy(WO.Constants.EmployeeFields fieldName, object value, WO.Constants.EmployeeFields sortField)
		{			
		   return NorlaVio.DataAccessLayer.Employees.SelectBy(fieldName, value, sortField);
		}	

		/// <summary>
        /// Returns a Collection of FieldName and OperatorType
        /// sorted by the sortfield
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.Employee> FindBy(WO.Constants.EmployeeFields fieldName, string operatorType, object value, WO.Constants.EmployeeFields sortField)
		{			
		   return NorlaVio.DataAccessLayer.Employees.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Checks to see if this is an Add (Insert) or Edit (Update).
		/// Add sets the new ID on the entity
		/// </summary>
		/// <param name="employee"></param>
		/// <returns>True if the update or insert was successful.  False if not</returns>
		public static bool Save(ref NorlaVio.BusinessEntities.Employee employee)
		{
			bool res = false;
			//Chck for add or update
			if (NorlaVio.DataAccessLayer.Employees.SelectById(employee.ID) != null)
			{
				res = NorlaVio.DataAccessLayer.Employees.Update(employee);
			}
			else
			{
  			    res = NorlaVio.DataAccessLayer.Employees.Insert(ref employee);
			}
			return res;
		}

		/// <summary>
        /// Delete from Persistent Storage
        /// </summary>
        /// <returns>true if the item was deleted successfully</returns>
        public static bool Delete(NorlaVio.BusinessEntities.Employee employee)
        {
           return NorlaVio.DataAccessLayer.Employees.Delete(employee);
        }

        public static bool DeleteAll()
        {
            return NorlaVio.DataAccessLayer.Employees.DeleteAll();           
        }

        /// <summary>
        /// Looks up a user by username and password and returns a true/false outcome
        /// </summary>
        /// <param name="username"></param>
        /// <param name="password"></param>
        /// <returns></returns>
        public static bool Authenticate(string username, string password)
        {
            NorlaVio.BusinessEntities.Employee employee = FindByUsernamePassword(username, password);
            if (employee != null && employee.Active)
                return true;
            else
                return false;
        }

        /// <summary>
        /// Looks up user by username and password and returns an Employee object
        /// </summary>
        /// <param name="username"></param>
        /// <param name="password"></param>
        /// <returns></returns>
        public static NorlaVio.BusinessEntities.Employee FindByUsernamePassword(string username, string password)
        {
            List<NorlaVio.BusinessEntities.Employee> emps = FindBy(WO.Constants.EmployeeFields.EmpCode, username);

            if (emps.Count > 0)
            {
                foreach (NorlaVio.BusinessEntities.Employee emp in emps)
                {
                    if (emp.Password == password) return emp;
                }
            }
            return null;
        }

        /// <summary>
        /// Checks the user's Employee.Permissions and Role.Permissions for the required permission
        /// </summary>
        /// <param name="user">Employee object</param>
        /// <param name="requiredPermission">Permission property of the required role object</param>
        /// <returns></returns>
        public static bool Authorise(NorlaVio.BusinessEntities.Employee user, NorlaVio.BusinessEntities.Constants.Permissions requiredPermission)
        {
            return Authorise(FindEffectivePermissions(user), requiredPermission);
        }

        /// <summary>
        /// Checks the user's effective permissions for the required permission
        /// </summary>
        /// <param name="effectivePermissions">user's effecive permissions retrieved via EffectivePermissions()</param>
        /// <param name="requiredPermission">Permission property of the required role object</param>
        /// <returns></returns>
        public static bool Authorise(WO.Constants.Permissions effectivePermissions, WO.Constants.Permissions requiredPermission)
        {
            if ((effectivePermissions & requiredPermission) == requiredPermission || ((long)effectivePermissions & AdministratorPermission) == AdministratorPermission)
                return true;                  
            else
                return false;
        }

        /// <summary>
        /// returns an OR of Employee.Permissions and Role.Permissions that gives a user's effective permissions
        /// </summary>
        /// <param name="user">Employee object</param>
        /// <returns></returns>
        public static NorlaVio.BusinessEntities.Constants.Permissions FindEffectivePermissions(NorlaVio.BusinessEntities.Employee user)
        {
            NorlaVio.BusinessEntities.Role role = Roles.FindByID(user.RoleID);
            
            // A user with no role (RoleID not found) has only his own permissions.
            return role == null ? user.Permissions : (user.Permissions | role.Permissions);
        }

        public static int GetIDByEmpCode(string empCode)
        {
            int result = 0;
            List<BusinessEntities.Employee> list;
            list = FindBy(BusinessEntities.Constants.EmployeeFields.EmpCode, empCode);

            if (list.Count > 0)
            {
                result = list[0].ID;
            }

            return result;
        }

        public static string CreateEmpCode(NorlaVio.BusinessEntities.Employee employee)
        {
            string result = "";

            string empCode = employee.FirstNames.Substring(0, 1) + employee.Surname.Substring(0, 1);

            result = empCode.ToUpper();

            return result;
        }

        /// <summary>
        /// Returns the value of the field of the Employee with the specified ID
        /// uses switch - unused fields removed to minimise processing
        /// </summary>
        /// <param name="nID"></param>
        /// <param name="fieldName"></param>
        /// <returns></returns>
        public static object GetField(int nID, WO.Constants.EmployeeFields fieldName)
        {
            object result = null;
            WO.Employee emp = FindByID(nID);

            switch (fieldName)
             {
                 case WO.Constants.EmployeeFields.Active:
                     result = emp.Active;
                     break;
                 case WO.Constants.EmployeeFields.Address:
                     result = emp.Address;
                     break;
                 case WO.Constants.EmployeeFields.AKA:
                     result = emp.AKA;
                     break;
                 case WO.Constants.EmployeeFields.ChargeRate1:
                     result = emp.ChargeRate1;
                     break;
                 case WO.Constants.EmployeeFields.CostRate:
                     result = emp.CostRate;
                     break;
                 case WO.Constants.EmployeeFields.Crew:
                     result = emp.Crew;
                     break;
                 case WO.Constants.EmployeeFields.Department:
                     result = emp.Department;
                     break;
                 case WO.Constants.EmployeeFields.DoB:
                     result = emp.DoB;
                     break;
                 case WO.Constants.EmployeeFields.Email:
                     result = emp.Email;
                     break;
                 case WO.Constants.EmployeeFields.EmpCode:
                     result = emp.EmpCode;
                     break;
                 case WO.Constants.EmployeeFields.FirstNames:
                     result = emp.FirstNames;
                     break;
                 case WO.Constants.EmployeeFields.Home:
                     result = emp.Home;
                     break;
                 case WO.Constants.EmployeeFields.Permissions:
                     result = emp.Permissions;
                     break;
                 case WO.Constants.EmployeeFields.SecurityLevel:
                     result = emp.SecurityLevel;
                     break;
                 case WO.Constants.EmployeeFields.Supervisor:
                     result = emp.Supervisor;
                     break;
                 case WO.Constants.EmployeeFields.Surname:
                     result = emp.Surname;
                     break;
                 case WO.Constants.EmployeeFields.ChargeRate2:
                     result = emp.ChargeRate2;
                     break;
                 case WO.Constants.EmployeeFields.ChargeRate3:
                     result = emp.ChargeRate3;
                     break;
             }
            emp = null;
            return result;
        }


    }
}
