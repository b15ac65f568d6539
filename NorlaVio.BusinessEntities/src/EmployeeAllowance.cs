/*
 * Pairs one employee with one allowance and a decimal value, as plain properties with no checks.
 */
namespace NorlaVio.BusinessEntities
{
    public class EmployeeAllowance : BrideRa.BusinessTier.BusinessEntities.BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// EmpID and AllowanceID are int references defaulting to 0. Nothing here prevents two
        /// instances from pairing the same employee and allowance.
        /// </summary>
        private int _EmpID;
        private int _AllowanceID;
        /// <summary>
        /// AllowanceValue is a decimal defaulting to 0 and accepts any sign or precision.
        /// </summary>
        private decimal _AllowanceValue;
        
        public int ID
        {
            get
            {
                return _ID;
            }
            set
            {
                _ID = value;
            }
        }
        
        public int EmpID
        {
            get
            {
                return _EmpID;
            }
            set
            {
                _EmpID = value;
            }
        }
        
        public int AllowanceID
        {
            get
            {
                return _AllowanceID;
            }
            set
            {
                _AllowanceID = value;
            }
        }
        
        public decimal AllowanceValue
        {
            get
            {
                return _AllowanceValue;
            }
            set
            {
                _AllowanceValue = value;
            }
        }
    }
}
