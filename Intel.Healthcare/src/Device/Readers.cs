/*
 * Wraps the native barcode and RFID scans in two reader classes of the same shape: StartScan
 * begins a scan, and each wait call asks the library for one value and adds at most one item to
 * that reader's own collection. Any status other than HC_OK or HC_TIMEOUT throws
 * HealthcareException.
 */
using System.Text;

namespace Intel.Healthcare.Device
{
    /// <summary>
    /// The tablet's barcode scanner: StartScan, then WaitForBarcode collects what was read.
    /// </summary>
    public class BarcodeReader
    {
        /// <summary>
        /// Created once per reader; each successful wait adds to it, and nothing here clears it or
        /// skips a value read twice.
        /// </summary>
        private readonly Barcodes barcodes = new Barcodes();

        public Barcodes Barcodes
        {
            get { return barcodes; }
        }

        public void StartScan()
        {
            HealthcareException.Check(NativeMethods.HC_BarcodeStartScan());
        }

        public void WaitForBarcode(int timeout)
        {
            // The same 256 is passed as the capacity, which tells the library how many characters
            // it may write.
            StringBuilder value = new StringBuilder(256);
            HCStatus status = NativeMethods.HC_BarcodeWait(timeout, value, value.Capacity);
            // A timeout leaves the collection unchanged and throws nothing.
            if (status == HCStatus.HC_TIMEOUT)
                return;
            // Any other non-OK status, HC_NOT_STARTED included, throws here before anything is
            // added.
            HealthcareException.Check(status);
            barcodes.Add(new Barcode(value.ToString()));
        }
    }

    /// <summary>
    /// The tablet's RFID reader: StartScan, then WaitForTag collects what was read.
    /// </summary>
    public class RfidReader
    {
        private readonly RfidTags tags = new RfidTags();

        public RfidTags RfidTags
        {
            get { return tags; }
        }

        public void StartScan()
        {
            HealthcareException.Check(NativeMethods.HC_RfidStartScan());
        }

        public void WaitForTag(int timeout)
        {
            StringBuilder value = new StringBuilder(256);
            // Same flow as WaitForBarcode: a timeout returns quietly, other failures throw, and
            // success adds one tag.
            HCStatus status = NativeMethods.HC_RfidWait(timeout, value, value.Capacity);
            if (status == HCStatus.HC_TIMEOUT)
                return;
            HealthcareException.Check(status);
            tags.Add(new RfidTag(value.ToString()));
        }
    }
}
