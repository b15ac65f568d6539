/*
 * Holds one vehicle's registration, engine, odometer, hour, kilometre and fuel details, plus who
 * last updated it and when. Every property stores exactly what is assigned; no fuel totals or tank
 * figures are computed from the other values. Unlike the other entities here, it declares no base
 * class and so is not a BusinessEntity.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// With no base class, code that accepts a BusinessEntity cannot take a Vehicle.
    /// </summary>
    public class Vehicle
    {
        private int _ID;
        /// <summary>
        /// This string is separate from the integer ID; VehicleTransaction.VehicleID is an int, so
        /// the two properties do not share a type.
        /// </summary>
        private string _VehicleID;
        private int _ParentID;
        private int _EmpID;
        private int _VehicleType;
        /// <summary>
        /// GLCode is an int here, while TaskType.GLAccount and the time sheet GLCostCode are
        /// strings.
        /// </summary>
        private int _GLCode;
        private string _VIN;
        private string _RegoNum;
        /// <summary>
        /// Unset, RegoDue is DateTime.MinValue, which is earlier than any real date, so a
        /// comparison against today would treat an unset due date as already passed.
        /// </summary>
        private DateTime _RegoDue;
        private string _EngineNum;
        private decimal _StartOdometer;
        private decimal _Hours;
        private decimal _Kilometres;
        private decimal _Litres;
        private decimal _TankLitres;
        /// <summary>
        /// TankLevel and TankLitres are independent; setting Litres does not change either of them.
        /// </summary>
        private decimal _TankLevel;
        private string _FuelType;
        /// <summary>
        /// HourLtrTotal and KiloLtrTotal are not worked out from Hours, Kilometres or Litres; for
        /// example, Hours 100 and Litres 25 leave both totals at 0 until a caller assigns them.
        /// </summary>
        private decimal _HourLtrTotal;
        private decimal _KiloLtrTotal;
        private string _FuelRebateCategory;
        /// <summary>
        /// UpdateUser and Updated are plain properties; changing another property does not set
        /// them.
        /// </summary>
        private string _UpdateUser;
        private DateTime _Updated;

        public int ID
        {
            set { _ID = value; }
            get { return _ID; }
        }
        public string VehicleID
        {
            set { _VehicleID = value; }
            get { return _VehicleID; }
        }
        public int ParentID
        {
            set { _ParentID = value; }
            get { return _ParentID; }
        }
        public int EmpID
        {
            set { _EmpID = value; }
            get { return _EmpID; }
        }
        public int VehicleType
        {
            set { _VehicleType = value; }
            get { return _VehicleType; }
        }
        public int GLCode
        {
            set { _GLCode = value; }
            get { return _GLCode; }
        }
        public string VIN
        {
            set { _VIN = value; }
            get { return _VIN; }
        }
        public string RegoNum
        {
            set { _RegoNum = value; }
            get { return _RegoNum; }
        }
        public DateTime RegoDue
        {
            set { _RegoDue = value; }
            get { return _RegoDue; }
        }
        public string EngineNum
        {
            set { _EngineNum = value; }
            get { return _EngineNum; }
        }
        public decimal StartOdometer
        {
            set { _StartOdometer = value; }
            get { return _StartOdometer; }
        }
        public decimal Hours
        {
            set { _Hours = value; }
            get { return _Hours; }
        }
        public decimal Kilometres
        {
            set { _Kilometres = value; }
            get { return _Kilometres; }
        }
        public decimal Litres
        {
            set { _Litres = value; }
            get { return _Litres; }
        }
        public decimal TankLitres
        {
            set { _TankLitres = value; }
            get { return _TankLitres; }
        }
        public decimal TankLevel
        {
            set { _TankLevel = value; }
            get { return _TankLevel; }
        }
        public string FuelType
        {
            set { _FuelType = value; }
            get { return _FuelType; }
        }
        public decimal HourLtrTotal
        {
            set { _HourLtrTotal = value; }
            get { return _HourLtrTotal; }
        }
        public decimal KiloLtrTotal
        {
            set { _KiloLtrTotal = value; }
            get { return _KiloLtrTotal; }
        }
        public string FuelRebateCategory
        {
            set { _FuelRebateCategory = value; }
            get { return _FuelRebateCategory; }
        }
        public string UpdateUser
        {
            set { _UpdateUser = value; }
            get { return _UpdateUser; }
        }
        public DateTime Updated
        {
            set { _Updated = value; }
            get { return _Updated; }
        }
    }
}
