/*
 * String helpers: Right returns the last length characters, and RemoveSpaces rebuilds a string
 * without its ' ' characters, keeping tabs.
 */
namespace NorlaVio
{
    public static class StringExtensions
    {
        public static string Right(this string str, int length)
        {
            // If length is negative or longer than the string, Substring throws.
            return str.Substring(str.Length - length, length);
        }

        public static string RemoveSpaces(string cString)
        {
            string cNewString = "";
            int n = cString.Length;
            for (int i = 1; i <= n; i++)
            {
                if (cString.Substring(i - 1, 1) != " ")
                {
                    cNewString = cNewString + cString.Substring(i - 1, 1);
                }
            }
            return cNewString;
        }
    }
}
