namespace Intel.Healthcare
{
    /// <summary>
    /// Thrown when a device call into the native library does not answer HC_OK.
    /// </summary>
    public class HealthcareException : System.Exception
    {
        private readonly Device.HCStatus status;

        public HealthcareException(Device.HCStatus status)
            : base("The device call failed: " + status)
        {
            this.status = status;
        }

        public Device.HCStatus Status
        {
            get { return status; }
        }

        internal static void Check(Device.HCStatus status)
        {
            if (status != Device.HCStatus.HC_OK)
                throw new HealthcareException(status);
        }
    }
}
