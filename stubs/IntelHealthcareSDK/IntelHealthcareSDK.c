/* Stand-in for the native IntelHealthcareSDK.dll (the medical tablet's camera, barcode scanner and
   RFID reader), for Intel.Healthcare (009). There is no device here: the camera answers that there is
   no device, the scanner and the reader find nothing within the wait. */

enum { HC_OK = 0, HC_NO_DEVICE = 2, HC_TIMEOUT = 3 };

int HC_GetLibraryVersion(unsigned int *major, unsigned int *minor)
{
    *major = 1;
    *minor = 0;
    return HC_OK;
}

int HC_CameraStartPreview(void *window) { return HC_NO_DEVICE; }

int HC_CameraStopPreview(void) { return HC_NO_DEVICE; }

int HC_CameraCapture(int width, int height, void *buffer) { return HC_NO_DEVICE; }

int HC_BarcodeStartScan(void) { return HC_OK; }

int HC_BarcodeWait(int timeout, char *value, int capacity) { return HC_TIMEOUT; }

int HC_RfidStartScan(void) { return HC_OK; }

int HC_RfidWait(int timeout, char *value, int capacity) { return HC_TIMEOUT; }
