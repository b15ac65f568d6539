/*
 * Lets the user mark injured body regions by ticking checkboxes laid over a picture, and keeps the
 * chosen names in the calling incident form's body-location text box. On Load, the caller's text
 * is split on ';' and each region name found ticks its box. After that, every tick or untick
 * appends or removes a "; Name" entry in one working string held by the form. Ticking a box in
 * Load runs the same handlers, so Load resets the working string to the caller's text once its
 * loop ends. When the form closes, the working string is written back to the caller's text box.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraEditors;

namespace NorlaVio.UserInterface
{
    public partial class Incident : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// The incident form that opened this one. Its txtBodyLocation is read in Load and
        /// overwritten in FormClosed, so it must still exist when this form closes, and that text
        /// box must be reachable from this class.
        /// </summary>
        private CRUDIncident oCallingForm;
        /// <summary>
        /// The working copy of the body-location list. It starts as the caller's text; ticking a
        /// region adds its "; Name" entry and unticking it takes the entry out.
        /// </summary>
        private string strBodyParts;

        #region constructor
        /// <summary>
        /// calledFrom must not be null: Load and FormClosed both dereference it, and Load would
        /// throw at its first read of txtBodyLocation.
        /// </summary>
        public Incident(CRUDIncident calledFrom)
            : base()
        {
            // InitializeComponent wires every CheckedChanged handler but sets no box to checked,
            // so no handler runs before Load fills strBodyParts.
            InitializeComponent();
            oCallingForm = calledFrom;
        }
        #endregion
        #region event handlers
        private void Incident_Load(object sender, EventArgs e)
        {
            // The working string must hold the caller's text before the loop, because each Checked
            // = true below runs that box's handler, which appends to strBodyParts.
            strBodyParts = oCallingForm.txtBodyLocation.Text;
            // Example: "; Facial; Lumbar" splits into "", " Facial" and " Lumbar". The empty first
            // piece matches no name, and each later piece keeps the space that followed its ';'.
            string[] strSelectedParts = strBodyParts.Split(';');

            foreach (string strBodyPart in strSelectedParts)
            {
                // The test is > 0, not >= 0, so a name counts only when something comes before it
                // in the piece. With the "; Name" format that is the leading space: "
                // Facial".IndexOf("Facial") is 1.
                if (strBodyPart.IndexOf("Facial") > 0)
                {
                    chkFacial.Checked = true;
                }

                if (strBodyPart.IndexOf("Pectoral") > 0)
                    chkPectoral.Checked = true;

                if (strBodyPart.IndexOf("Acromial Front") > 0)
                    chkAcromialFront.Checked = true;

                if (strBodyPart.IndexOf("Acromial Rear") > 0)
                    chkAcromialRear.Checked = true;

                if (strBodyPart.IndexOf("Sternum") > 0)
                    chkSternum.Checked = true;

                if (strBodyPart.IndexOf("Abdominal") > 0)
                    chkAbdominal.Checked = true;

                if (strBodyPart.IndexOf("Umbilical") > 0)
                    chkUmbilical.Checked = true;

                if (strBodyPart.IndexOf("Inguinal") > 0)
                    chkInguinal.Checked = true;

                if (strBodyPart.IndexOf("Palmar") > 0)
                    chkPalmar.Checked = true;

                if (strBodyPart.IndexOf("Pubic") > 0)
                    chkPubic.Checked = true;

                if (strBodyPart.IndexOf("Patella") > 0)
                    chkPatella.Checked = true;

                // The "(Foot)" qualifier keeps this search from matching "Dorsum (Hand)" entries,
                // and the Dorsum (Hand) search below likewise skips foot entries.
                if (strBodyPart.IndexOf("Dorsum (Foot)") > 0)
                    chkDorsum.Checked = true;

                if (strBodyPart.IndexOf("Cranial Front") > 0)
                    chkCranialFront.Checked = true;

                if (strBodyPart.IndexOf("Cranial Rear") > 0)
                    chkCranialRear.Checked = true;

                if (strBodyPart.IndexOf("Cervical Front") > 0)
                    chkCervicalFront.Checked = true;

                if (strBodyPart.IndexOf("Cervical Rear") > 0)
                    chkCervicalRear.Checked = true;

                // IndexOf is case-sensitive, so "Brachial Front" with a capital B does not match
                // inside " Antibrachial Front". The Brachial and Antibrachial boxes are therefore
                // restored independently.
                if (strBodyPart.IndexOf("Brachial Front") > 0)
                    chkBrachialFront.Checked = true;

                if (strBodyPart.IndexOf("Brachial Rear") > 0)
                    chkBrachialRear.Checked = true;

                if (strBodyPart.IndexOf("Thoracic Front") > 0)
                    chkThoracicFront.Checked = true;

                if (strBodyPart.IndexOf("Thoracic Rear") > 0)
                    chkThoracicRear.Checked = true;

                if (strBodyPart.IndexOf("Cubital Front") > 0)
                    chkCubitalFront.Checked = true;

                if (strBodyPart.IndexOf("Cubital Rear") > 0)
                    chkCubitalRear.Checked = true;

                if (strBodyPart.IndexOf("Antibrachial Front") > 0)
                    chkAntibrachialFront.Checked = true;

                if (strBodyPart.IndexOf("Antibrachial Rear") > 0)
                    chkAntibrachialRear.Checked = true;

                if (strBodyPart.IndexOf("Coxal Front") > 0)
                    chkCoxalFront.Checked = true;

                if (strBodyPart.IndexOf("Coxal Rear") > 0)
                    chkCoxalRear.Checked = true;

                if (strBodyPart.IndexOf("Carpal Front") > 0)
                    chkCarpalFront.Checked = true;

                if (strBodyPart.IndexOf("Carpal Rear") > 0)
                    chkCarpalRear.Checked = true;

                if (strBodyPart.IndexOf("Femoral Front") > 0)
                    chkFemoralFront.Checked = true;

                if (strBodyPart.IndexOf("Femoral Rear") > 0)
                    chkFemoralRear.Checked = true;

                if (strBodyPart.IndexOf("Crural Front") > 0)
                    chkCruralFront.Checked = true;

                if (strBodyPart.IndexOf("Crural Rear") > 0)
                    chkCruralRear.Checked = true;

                if (strBodyPart.IndexOf("Tarsal Front") > 0)
                    chkTarsalFront.Checked = true;

                if (strBodyPart.IndexOf("Tarsal Rear") > 0)
                    chkTarsalRear.Checked = true;

                if (strBodyPart.IndexOf("Nucal") > 0)
                    chkNucal.Checked = true;

                // For the same case-sensitive reason, "Scapular" does not match " Interscapular",
                // whose letters are lowercase at that point, so ticking Interscapular does not
                // also tick Scapular.
                if (strBodyPart.IndexOf("Scapular") > 0)
                    chkScapular.Checked = true;

                if (strBodyPart.IndexOf("Interscapular") > 0)
                    chkInterscapular.Checked = true;

                if (strBodyPart.IndexOf("Vertebral") > 0)
                    chkVertebral.Checked = true;

                if (strBodyPart.IndexOf("Lumbar") > 0)
                    chkLumbar.Checked = true;

                if (strBodyPart.IndexOf("Sacral") > 0)
                    chkSacral.Checked = true;

                if (strBodyPart.IndexOf("Gluteal") > 0)
                    chkGluteal.Checked = true;

                if (strBodyPart.IndexOf("Dorsum (Hand)") > 0)
                    chkDorsumHand.Checked = true;

                if (strBodyPart.IndexOf("Perineal") > 0)
                    chkPerineal.Checked = true;

                if (strBodyPart.IndexOf("Popliteal") > 0)
                    chkPopliteal.Checked = true;

                if (strBodyPart.IndexOf("Calcaneal") > 0)
                    chkCalcaneal.Checked = true;

            }

            // Example: from "; Facial; Lumbar", the loop ticks two boxes and their handlers grow
            // the string to "; Facial; Lumbar; Facial; Lumbar". This reset brings it back to ";
            // Facial; Lumbar", so each preloaded entry appears once.
            strBodyParts = oCallingForm.txtBodyLocation.Text;
        }

        /// <summary>
        /// FormClosed fires however the form is closed, so every close writes the working string
        /// back. If nothing was ticked or unticked, the caller gets back the text it held when Load
        /// ran.
        /// </summary>
        private void Incident_FormClosed(object sender, FormClosedEventArgs e)
        {
            oCallingForm.txtBodyLocation.Text = strBodyParts;
        }
        #endregion

        /// <summary>
        /// Each region handler appends its name with a "; " prefix when ticked and removes that
        /// entry when unticked. That format is what the Load
        /// parser splits on, so the separator and names must match the strings searched for in
        /// Incident_Load.
        /// </summary>
        private void chkCranialFront_CheckedChanged(object sender, EventArgs e)
        {
            // CheckedChanged fires on both ticking and unticking: ticking appends the name,
            // unticking removes it from strBodyParts.
            strBodyParts = chkCranialFront.Checked ? strBodyParts + "; Cranial Front" : strBodyParts.Replace("; Cranial Front", "");
        }

        private void chkCranialRear_CheckedChanged(object sender, EventArgs e)
        {
            // Front and Rear of a region are separate entries. Removing "; Cranial Rear" leaves ";
            // Cranial Front" in place, because the two strings differ after the shared word.
            strBodyParts = chkCranialRear.Checked ? strBodyParts + "; Cranial Rear" : strBodyParts.Replace("; Cranial Rear", "");
        }

        private void chkFacial_CheckedChanged(object sender, EventArgs e)
        {
            // During Load this handler runs when the loop ticks the box. What it appends is then
            // discarded by the reset at the end of Load.
            strBodyParts = chkFacial.Checked ? strBodyParts + "; Facial" : strBodyParts.Replace("; Facial", "");
        }

        private void chkCervicalFront_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkCervicalFront.Checked ? strBodyParts + "; Cervical Front" : strBodyParts.Replace("; Cervical Front", "");
        }

        private void chkCervicalRear_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkCervicalRear.Checked ? strBodyParts + "; Cervical Rear" : strBodyParts.Replace("; Cervical Rear", "");
        }

        private void chkNucal_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkNucal.Checked ? strBodyParts + "; Nucal" : strBodyParts.Replace("; Nucal", "");
        }

        private void chkPectoral_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkPectoral.Checked ? strBodyParts + "; Pectoral" : strBodyParts.Replace("; Pectoral", "");
        }

        private void chkAcromialFront_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkAcromialFront.Checked ? strBodyParts + "; Acromial Front" : strBodyParts.Replace("; Acromial Front", "");
        }

        private void chkAcromialRear_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkAcromialRear.Checked ? strBodyParts + "; Acromial Rear" : strBodyParts.Replace("; Acromial Rear", "");
        }

        private void chkScapular_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkScapular.Checked ? strBodyParts + "; Scapular" : strBodyParts.Replace("; Scapular", "");
        }

        private void chkInterscapular_CheckedChanged(object sender, EventArgs e)
        {
            // The "; " prefix keeps this Replace apart from Scapular's: "; Scapular" is not a
            // substring of "; Interscapular", so unticking either box removes only its own entry.
            strBodyParts = chkInterscapular.Checked ? strBodyParts + "; Interscapular" : strBodyParts.Replace("; Interscapular", "");
        }

        private void chkVertebral_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkVertebral.Checked ? strBodyParts + "; Vertebral" : strBodyParts.Replace("; Vertebral", "");
        }

        private void chkLumbar_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkLumbar.Checked ? strBodyParts + "; Lumbar" : strBodyParts.Replace("; Lumbar", "");
        }

        private void chkSacral_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkSacral.Checked ? strBodyParts + "; Sacral" : strBodyParts.Replace("; Sacral", "");
        }

        private void chkGluteal_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkGluteal.Checked ? strBodyParts + "; Gluteal" : strBodyParts.Replace("; Gluteal", "");
        }

        private void chkDorsumHand_CheckedChanged(object sender, EventArgs e)
        {
            // A box ticked again after an untick appends to the end, so the order of entries can
            // change. For example, "; Dorsum (Hand); Lumbar" becomes "; Lumbar; Dorsum (Hand)"
            // after Dorsum (Hand) is unticked and ticked again.
            strBodyParts = chkDorsumHand.Checked ? strBodyParts + "; Dorsum (Hand)" : strBodyParts.Replace("; Dorsum (Hand)", "");
        }

        private void chkPerineal_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkPerineal.Checked ? strBodyParts + "; Perineal" : strBodyParts.Replace("; Perineal", "");
        }

        private void chkPopliteal_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkPopliteal.Checked ? strBodyParts + "; Popliteal" : strBodyParts.Replace("; Popliteal", "");
        }

        private void chkCalcaneal_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkCalcaneal.Checked ? strBodyParts + "; Calcaneal" : strBodyParts.Replace("; Calcaneal", "");
        }

        private void chkBrachialFront_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkBrachialFront.Checked ? strBodyParts + "; Brachial Front" : strBodyParts.Replace("; Brachial Front", "");
        }

        private void chkBrachialRear_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkBrachialRear.Checked ? strBodyParts + "; Brachial Rear" : strBodyParts.Replace("; Brachial Rear", "");
        }

        private void chkThoracicFront_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkThoracicFront.Checked ? strBodyParts + "; Thoracic Front" : strBodyParts.Replace("; Thoracic Front", "");
        }

        private void chkThoracicRear_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkThoracicRear.Checked ? strBodyParts + "; Thoracic Rear" : strBodyParts.Replace("; Thoracic Rear", "");
        }

        private void chkCubitalFront_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkCubitalFront.Checked ? strBodyParts + "; Cubital Front" : strBodyParts.Replace("; Cubital Front", "");
        }

        private void chkCubitalRear_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkCubitalRear.Checked ? strBodyParts + "; Cubital Rear" : strBodyParts.Replace("; Cubital Rear", "");
        }

        private void chkAntibrachialFront_CheckedChanged(object sender, EventArgs e)
        {
            // "; Brachial Front" does not occur inside "; Antibrachial Front". This Replace and
            // the one in chkBrachialFront_CheckedChanged therefore each remove only their own
            // entry.
            strBodyParts = chkAntibrachialFront.Checked ? strBodyParts + "; Antibrachial Front" : strBodyParts.Replace("; Antibrachial Front", "");
        }

        private void chkAntibrachialRear_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkAntibrachialRear.Checked ? strBodyParts + "; Antibrachial Rear" : strBodyParts.Replace("; Antibrachial Rear", "");
        }

        private void chkCoxalFront_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkCoxalFront.Checked ? strBodyParts + "; Coxal Front" : strBodyParts.Replace("; Coxal Front", "");
        }

        private void chkCoxalRear_CheckedChanged(object sender, EventArgs e)
        {
            // Replace removes every occurrence, while a tick adds only one. If the caller's text
            // held "; Coxal Rear" twice, a single untick clears both.
            strBodyParts = chkCoxalRear.Checked ? strBodyParts + "; Coxal Rear" : strBodyParts.Replace("; Coxal Rear", "");
        }

        private void chkCarpalFront_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkCarpalFront.Checked ? strBodyParts + "; Carpal Front" : strBodyParts.Replace("; Carpal Front", "");
        }

        private void chkCarpalRear_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkCarpalRear.Checked ? strBodyParts + "; Carpal Rear" : strBodyParts.Replace("; Carpal Rear", "");
        }

        private void chkFemoralFront_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkFemoralFront.Checked ? strBodyParts + "; Femoral Front" : strBodyParts.Replace("; Femoral Front", "");
        }

        private void chkFemoralRear_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkFemoralRear.Checked ? strBodyParts + "; Femoral Rear" : strBodyParts.Replace("; Femoral Rear", "");
        }

        private void chkCruralFront_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkCruralFront.Checked ? strBodyParts + "; Crural Front" : strBodyParts.Replace("; Crural Front", "");
        }

        private void chkCruralRear_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkCruralRear.Checked ? strBodyParts + "; Crural Rear" : strBodyParts.Replace("; Crural Rear", "");
        }

        private void chkTarsalFront_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkTarsalFront.Checked ? strBodyParts + "; Tarsal Front" : strBodyParts.Replace("; Tarsal Front", "");
        }

        private void chkTarsalRear_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkTarsalRear.Checked ? strBodyParts + "; Tarsal Rear" : strBodyParts.Replace("; Tarsal Rear", "");
        }

        private void chkSternum_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkSternum.Checked ? strBodyParts + "; Sternum" : strBodyParts.Replace("; Sternum", "");
        }

        private void chkAbdominal_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkAbdominal.Checked ? strBodyParts + "; Abdominal" : strBodyParts.Replace("; Abdominal", "");
        }

        private void chkUmbilical_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkUmbilical.Checked ? strBodyParts + "; Umbilical" : strBodyParts.Replace("; Umbilical", "");
        }

        private void chkInguinal_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkInguinal.Checked ? strBodyParts + "; Inguinal" : strBodyParts.Replace("; Inguinal", "");
        }

        private void chkPalmar_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkPalmar.Checked ? strBodyParts + "; Palmar" : strBodyParts.Replace("; Palmar", "");
        }

        private void chkPubic_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkPubic.Checked ? strBodyParts + "; Pubic" : strBodyParts.Replace("; Pubic", "");
        }

        private void chkPatella_CheckedChanged(object sender, EventArgs e)
        {
            strBodyParts = chkPatella.Checked ? strBodyParts + "; Patella" : strBodyParts.Replace("; Patella", "");
        }

        private void chkDorsum_CheckedChanged(object sender, EventArgs e)
        {
            // The appended text must stay exactly "; Dorsum (Foot)" to match the Load search.
            // Otherwise the box would not be ticked again the next time the form opens on this
            // text.
            strBodyParts = chkDorsum.Checked ? strBodyParts + "; Dorsum (Foot)" : strBodyParts.Replace("; Dorsum (Foot)", "");
        }
    }
}
