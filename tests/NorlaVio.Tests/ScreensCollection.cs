using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using Xunit;

namespace NorlaVio.Tests
{
    /// <summary>
    /// The tests share one stand-in database (settings row 1, the login count, the audit log) and the GlobalVars of the
    /// screens, so they run one at a time in this collection; a window left waiting for an answer is closed for them.
    /// </summary>
    [CollectionDefinition("NorlaVio screens")]
    public class ScreensCollection : ICollectionFixture<UnansweredWindows>
    {
    }

    /// <summary>
    /// Closes (answering Cancel) a modal window, such as a message box a test reached without answering it, that has
    /// waited 20 seconds, so a broken job fails its test instead of blocking the run; its caption goes to the error output.
    /// </summary>
    public class UnansweredWindows
    {
        public UnansweredWindows()
        {
            var watch = new Thread(() =>
            {
                var seen = new Dictionary<Form, DateTime>();
                while (true)
                {
                    Thread.Sleep(1000);
                    Form[] open;
                    try { open = Application.OpenForms.Cast<Form>().Where(f => f.Modal && f.Visible).ToArray(); }
                    catch (Exception) { continue; }
                    foreach (Form f in seen.Keys.Except(open).ToList()) seen.Remove(f);
                    foreach (Form f in open)
                    {
                        if (!seen.ContainsKey(f)) seen[f] = DateTime.Now;
                        else if (DateTime.Now - seen[f] > TimeSpan.FromSeconds(20))
                        {
                            Console.Error.WriteLine("closed a window no test answered: " + f.Text);
                            try { f.BeginInvoke((MethodInvoker)(() => f.DialogResult = DialogResult.Cancel)); } catch (Exception) { }
                            seen[f] = DateTime.Now;
                        }
                    }
                }
            });
            watch.IsBackground = true;
            watch.Start();
        }
    }
}
