/*
 * Builds a run of zero characters of a given length and formats a date in the current culture's
 * short date pattern.
 */
using Microsoft.VisualBasic;
using System;


namespace QUATATIX
{
    public static class Uitility
    {
        // generate playceholder for eventvalidate input
        public static string PlaceHolderZeros(int Spaces)
        {
            string Result = "";
            var loopTo = (int)(Spaces);
            // Appends one "0" per pass, so Spaces of 3 gives "000", and zero or a negative count
            // gives "".
            for (int i = 1; i <= loopTo; i++)
                Result += "0";
            return Result;
        }

        // return date in system date format
        public static string SystemDateFormat(DateTime date1)
        {
            if (!Information.IsNothing(date1))
                return date1.ToString("d");
            return "";
        }
    }

}
