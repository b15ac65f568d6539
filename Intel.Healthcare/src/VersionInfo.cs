/*
 * Decides whether the native IntelHealthcareSDK library is at least as new as this managed
 * assembly. IsVersionCompatibleWithSDK gets the native major and minor version through
 * GetSDKVersionInfo, which calls into the library. It compares them with the executing assembly's
 * version and caches the result in static fields, so the native query runs only on the first
 * check.
 */
using System;
using System.Runtime.InteropServices;

namespace Intel.Healthcare
{
    public class VersionInfo
    {
        private class NativeMethods
        {
            [DllImport("IntelHealthcareSDK.dll")]
            public static extern Device.HCStatus HC_GetLibraryVersion(ref uint major, ref uint minor);
        } 

        internal VersionInfo()
        {
        }

        private static bool isChecked = false;
        private static bool isCompatible = false;
        internal bool IsVersionCompatibleWithSDK()
        {
            if (!isChecked)
            {
                uint SDK_Major = 0;
                uint SDK_Minor = 0;

                if (GetSDKVersionInfo(ref SDK_Major, ref SDK_Minor))
                {
                    uint CLAssemblyMajor = (uint)System.Reflection.
                                            Assembly.GetExecutingAssembly().
                                            GetName().Version.Major;
                    uint CLAssemblyMinor = (uint)System.Reflection.
                                            Assembly.GetExecutingAssembly().
                                            GetName().Version.Minor;

                    // The SDK passes when its major is higher, or when its major is equal and its
                    // minor is at least as high. For example, SDK 2.1 against assembly 2.3 fails,
                    // while SDK 3.0 passes.
                    if (SDK_Major > CLAssemblyMajor)
                        isCompatible = true;
                    else if (SDK_Major == CLAssemblyMajor && SDK_Minor >= CLAssemblyMinor)
                        isCompatible = true;
                    else
                        isCompatible = false;
                }
                else
                    isCompatible = false;

                // This is set even when the native query failed, so that failure is cached as
                // incompatible and never retried.
                isChecked = true;
            }
            return isCompatible;
        }

        private bool GetSDKVersionInfo(ref uint MajorVer, ref uint MinorVer)
        {
            bool retVal = false;

            uint Major = 0;
            uint Minor = 0;
            Device.HCStatus status = Device.HCStatus.HC_OK;

            //Get SDK version info
            status = NativeMethods.HC_GetLibraryVersion(ref Major, ref Minor);
            // The outputs are written only on HC_OK. Otherwise the caller's values stay unchanged
            // and the method returns false.
            if (status == Device.HCStatus.HC_OK)
            {
                MajorVer = Major;
                MinorVer = Minor;
                retVal = true;
            }

            return retVal;
        }
    }
}
