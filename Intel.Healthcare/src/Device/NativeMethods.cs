/*
 * Declares the P/Invoke entry points of IntelHealthcareSDK.dll for camera preview and capture,
 * barcode scanning and RFID scanning, and the HCStatus codes they return. The reader classes pass
 * each status to HealthcareException.Check, which throws for anything but HC_OK; the wait calls
 * handle HC_TIMEOUT before that check.
 */
using System;
using System.Runtime.InteropServices;
using System.Text;

namespace Intel.Healthcare.Device
{
    /// <summary>
    /// Status codes answered by IntelHealthcareSDK.dll.
    /// </summary>
    public enum HCStatus
    {
        HC_OK = 0,
        HC_ERROR = 1,
        HC_NO_DEVICE = 2,
        /// <summary>
        /// The wait calls return this when nothing was read, and the readers return quietly on it
        /// instead of throwing.
        /// </summary>
        HC_TIMEOUT = 3,
        HC_NOT_STARTED = 4
    }

    internal static class NativeMethods
    {
        /// <summary>
        /// No CharSet is given, so the StringBuilder arguments below are marshalled as ANSI text.
        /// </summary>
        [DllImport("IntelHealthcareSDK.dll")]
        public static extern HCStatus HC_CameraStartPreview(IntPtr window);

        [DllImport("IntelHealthcareSDK.dll")]
        public static extern HCStatus HC_CameraStopPreview();

        /// <summary>Fills buffer (width*height 32-bit BGRA pixels) with the current picture.</summary>
        [DllImport("IntelHealthcareSDK.dll")]
        public static extern HCStatus HC_CameraCapture(int width, int height, IntPtr buffer);

        [DllImport("IntelHealthcareSDK.dll")]
        public static extern HCStatus HC_BarcodeStartScan();

        /// <summary>Waits for one code; HC_TIMEOUT when none came.</summary>
        [DllImport("IntelHealthcareSDK.dll")]
        public static extern HCStatus HC_BarcodeWait(int timeout, StringBuilder value, int capacity);

        [DllImport("IntelHealthcareSDK.dll")]
        public static extern HCStatus HC_RfidStartScan();

        [DllImport("IntelHealthcareSDK.dll")]
        public static extern HCStatus HC_RfidWait(int timeout, StringBuilder value, int capacity);
    }
}
