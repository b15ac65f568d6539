/*
 * Keeps one shared static department value, which UpdateGlobals sets to 1.
 */
namespace NorlaVio
{
    public class AppGlobal
    {
        public static int gintDepartment = 0;

        public static void UpdateGlobals()
        {
            gintDepartment = 1;
        }
    }
}
