using System;
using System.CodeDom.Compiler;
using System.Diagnostics;
using System.Drawing;
using System.Reflection;
using Microsoft.CSharp;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Helpers shared by the NorlaVio screens and business classes: the audit trail, text clean-up,
    /// reflection on entity properties, printing and the compiled project formulas.
    /// </summary>
    public class Utils
    {
        /// <summary>
        /// Writes one AuditLog row for the current user.
        /// </summary>
        public static bool UpdateAudit(string activity)
        {
            return UpdateAudit(activity, GlobalVars.gintUserID);
        }

        /// <summary>
        /// Writes one AuditLog row: now, the activity text and the employee who did it.
        /// </summary>
        public static bool UpdateAudit(string activity, int userID)
        {
            AuditLog log = new AuditLog();
            log.ActivityDate = DateTime.Now;
            log.ActivityType = activity;
            log.EmpID = userID;
            return AuditLogs.Save(ref log);
        }

        /// <summary>
        /// The value of the named public property of the entity as text; empty when it has none.
        /// </summary>
        public static string DetermineFieldValue(string fieldName, object entity)
        {
            PropertyInfo prop = entity.GetType().GetProperty(fieldName);
            if (prop == null)
                return String.Empty;
            object value = prop.GetValue(entity, null);
            return value == null ? String.Empty : value.ToString();
        }

        /// <summary>
        /// Sets the named public property of the entity to the value given.
        /// </summary>
        public static void PropertySet(object entity, string propertyName, object value)
        {
            entity.GetType().GetProperty(propertyName).SetValue(entity, value, null);
        }

        public static string RemoveSpaces(string text)
        {
            return RemoveCharacter(text, " ");
        }

        public static string RemoveCharacter(string text, string character)
        {
            return text.Replace(character, String.Empty);
        }

        /// <summary>
        /// Prints a PDF with the program the system has for it: on the default printer, or on the
        /// printer named.
        /// </summary>
        public static void PrintPDF(string path, string printerName)
        {
            ProcessStartInfo info = new ProcessStartInfo(path);
            info.UseShellExecute = true;
            info.CreateNoWindow = true;
            info.WindowStyle = ProcessWindowStyle.Hidden;
            if (String.IsNullOrEmpty(printerName))
            {
                info.Verb = "print";
            }
            else
            {
                info.Verb = "printto";
                info.Arguments = "\"" + printerName + "\"";
            }
            Process.Start(info);
        }

        /// <summary>
        /// Compiles the C# source in memory, runs the static method of the type named and returns its
        /// result as a decimal (returnType names the System type the result is converted to first).
        /// </summary>
        public static decimal CompileAndRun(string[] code, string[] references, string typeName, string methodName, string returnType)
        {
            CompilerParameters parameters = new CompilerParameters(references);
            parameters.GenerateInMemory = true;
            parameters.GenerateExecutable = false;

            CompilerResults results;
            using (CSharpCodeProvider provider = new CSharpCodeProvider())
            {
                results = provider.CompileAssemblyFromSource(parameters, code);
            }
            if (results.Errors.HasErrors)
            {
                throw new InvalidOperationException("Formula does not compile: " + results.Errors[0].ErrorText);
            }

            object value = results.CompiledAssembly.GetType(typeName).GetMethod(methodName).Invoke(null, null);
            return Convert.ToDecimal(Convert.ChangeType(value, Type.GetType("System." + returnType)));
        }
    }
}
