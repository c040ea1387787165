/*
 * Lets the user place an AAA battalion on every objective of one chosen objective type owned by
 * one chosen team, reading and writing the tables held by the main form fclsMain. On load it fills
 * the team, unit type and objective type combo boxes; each unit type entry ends in "(CT:n)", and
 * getCt and getBatType parse that number back when placing. PlaceBattalions walks ObjectiveTable
 * and skips any objective that some battalion already points at. For each remaining match it calls
 * CreateBattalion with a random name number from the chosen range, one that no battalion of that
 * team which UnitIsSamOrAaa rates above zero already uses. The Country field holds the selected
 * team index and is shared by placement and the name checks; it stays 0 until a team is selected.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace MissionCommander
{
    public partial class AddAaaForm : System.Windows.Forms.Form
    {
        /// <summary>
        /// The Load and Shown handlers are attached here, while the designer's property setters
        /// wire the combo box and button handlers as InitializeComponent assigns each control.
        /// </summary>
        public AddAaaForm()
        {
            Load += new System.EventHandler(AddAaaForm_Load);
            Shown += new System.EventHandler(AddAaaForm_Shown);
            InitializeComponent();
        }

        //################################################################
        //#
        //#  Form - Events
        //#
        //################################################################

        private void AddAaaForm_Load(object sender, System.EventArgs e)
        {
            // Each fill ends by setting a default selection, which fires that control's
            // SelectedIndexChanged handler: a team selection sets Country and the flag, a
            // first-type selection enables or disables the second list, and the first objective
            // type renames the place button.
            FillCountry();
            CreateTypeList();
            FillObjTypeCombox();
        }
        private void AddAaaForm_Shown(object sender, System.EventArgs e)
        {
            // The size is taken from the close button's bottom right corner plus a margin; with
            // the designer values (774,263) and 75x23 the form becomes 889 wide and 336 high.
            btnClose.Focus();
            //resize and center form
            Width = btnClose.Location.X + btnClose.Width + 40;
            Height = btnClose.Location.Y + btnClose.Height + 50;
            Point newPos = new Point();
            Point p = new Point();
            // The main form's centre is computed with /2.0 and Math.Round; for example a main form
            // at (100,100) sized 1000x800 gives a centre of (600,500).
            p.X = (int)Math.Round(MissionCommander.My.MyProject.Forms.fclsMain.Location.X + (MissionCommander.My.MyProject.Forms.fclsMain.Width / 2.0));
            p.Y = (int)Math.Round(MissionCommander.My.MyProject.Forms.fclsMain.Location.Y + (MissionCommander.My.MyProject.Forms.fclsMain.Height / 2.0));
            // Subtracting half this form's size centres it on that point: 600 - 444.5 rounds to
            // 156 and 500 - 168 gives 332, using Math.Round's default round-half-to-even.
            newPos.X = (int)Math.Round(p.X - (Width / 2.0));
            newPos.Y = (int)Math.Round(p.Y - (Height / 2.0));
            Location = new Point(new Size(newPos));
        }

        private void cboCountry_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            Cursor = Cursors.WaitCursor;
            // SelectedIndex serves directly as the index into TeamTable, which holds because
            // FillCountry adds the teams in table order and the list is not sorted.
            Country = cboCountry.SelectedIndex;
            SetFlagPicture();
            Cursor = Cursors.Arrow;
        }

        //change button caption to selected objective
        private void cboObjectives_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            btnPlace.Text = "Place Battalion on all " + cboObjectives.Text;
        }

        private void cboType1_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // getBatType gives -1 for the blank entry or for text without a known CT number, so
            // the second type list is enabled only after a real first type is picked.
            if ((getBatType(Conversions.ToString(cboType1.SelectedItem)) != -1))
            {
                cboType2.Enabled = true;
            }
            else
            {
                cboType2.Enabled = false;
                // Index 0 is the blank entry that CreateTypeList adds first; selecting it makes
                // PlaceBattalions read type 2 as -1 and use type 1 for every objective.
                cboType2.SelectedIndex = 0;
            }
        }

        //Place a battalion on all selected objectives
        private void btnPlace_Click(object sender, System.EventArgs e)
        {
            PlaceBattalions();
        }

        //################################################################
        //#
        //#  Form Methods
        //#
        //################################################################

        //add name of all teams to country combo box
        private void FillCountry()
        {
            int i = 0;
            cboCountry.Items.Clear();
            // One entry per team, TeamNR in all, each name passed through FixName.
            for (i = 0; i <= (MissionCommander.My.MyProject.Forms.fclsMain.TeamNR - 1); i++)
            {
                cboCountry.Items.Add(L.FixName(MissionCommander.My.MyProject.Forms.fclsMain.TeamTable[i].name));
            }

            //select the second team as default
            if ((cboCountry.Items.Count > 2))
            {
                // The second team becomes the default only when there are more than two teams;
                // otherwise nothing is selected and Country stays 0.
                cboCountry.SelectedIndex = 1;
            }
        }

        //add objectives to combobox
        private void FillObjTypeCombox()
        {
            short i = 1;
            do
            {
                // Objective types 1 to 31 are added in order, so combo index k holds type k+1;
                // PlaceBattalions turns the chosen text back into a number with TypeToInteger,
                // using the same 3 and 4 arguments.
                cboObjectives.Items.Add(L.TypeToString(3, 4, Convert.ToByte(i)));
                i += 1;
            } while ((i <= 31));
            cboObjectives.SelectedIndex = 0;
        }

        //set country flag picture
        private void SetFlagPicture()
        {
            // teamFlag values 0 to 7 pick the matching main-form image; any other value leaves the
            // previous image in place.
            switch (MissionCommander.My.MyProject.Forms.fclsMain.TeamTable[Country].teamFlag)
            {
                case 0:
                    picFlag.BackgroundImage = MissionCommander.My.MyProject.Forms.fclsMain.FlagImage0;
                    break;
                case 1:
                    picFlag.BackgroundImage = MissionCommander.My.MyProject.Forms.fclsMain.FlagImage1;
                    break;
                case 2:
                    picFlag.BackgroundImage = MissionCommander.My.MyProject.Forms.fclsMain.FlagImage2;
                    break;
                case 3:
                    picFlag.BackgroundImage = MissionCommander.My.MyProject.Forms.fclsMain.FlagImage3;
                    break;
                case 4:
                    picFlag.BackgroundImage = MissionCommander.My.MyProject.Forms.fclsMain.FlagImage4;
                    break;
                case 5:
                    picFlag.BackgroundImage = MissionCommander.My.MyProject.Forms.fclsMain.FlagImage5;
                    break;
                case 6:
                    picFlag.BackgroundImage = MissionCommander.My.MyProject.Forms.fclsMain.FlagImage6;
                    break;
                case 7:
                    picFlag.BackgroundImage = MissionCommander.My.MyProject.Forms.fclsMain.FlagImage7;
                    break;
            }
            picFlag.Refresh();
        }

        //fill the two combo boxes with the unit types suitable for AAA battalions
        private void CreateTypeList()
        {
            cboType1.Items.Clear();
            cboType2.Items.Clear();
            // A blank first entry in both lists stands for no type; getCt finds no "(" in it and
            // yields -1.
            cboType1.Items.Add("");
            cboType2.Items.Add("");
            int i = 0;
            string strGround;
            string strTest;
            int lngCt;
            int lngDataType;

            for (i = 0; i <= (MissionCommander.My.MyProject.Forms.fclsMain.classTableEntries.Length - 1); i++)
            {
                // Only class entries whose first four classInfo_ values are 3, 6, 1 and 1 are
                // examined further.
                if (((MissionCommander.My.MyProject.Forms.fclsMain.classTableEntries[i].vuClassData.classInfo_[0] == 3)
                            & ((MissionCommander.My.MyProject.Forms.fclsMain.classTableEntries[i].vuClassData.classInfo_[1] == 6)
                            & ((MissionCommander.My.MyProject.Forms.fclsMain.classTableEntries[i].vuClassData.classInfo_[2] == 1)
                            & (MissionCommander.My.MyProject.Forms.fclsMain.classTableEntries[i].vuClassData.classInfo_[3] == 1)))))
                {
                    lngCt = MissionCommander.My.MyProject.Forms.fclsMain.UnitIsSamOrAaa(i);
                    switch (lngCt)
                    {
                        case 0:
                            //none
                            break;
                        case 1:
                            //none
                            break;
                        // Of the codes UnitIsSamOrAaa returns, only 2 adds entries to the lists.
                        case 2:
                            //AAA
                            lngDataType = MissionCommander.My.MyProject.Forms.fclsMain.classTableEntries[i].dataType;
                            // dataType indexes UnitDataEntries, so out-of-range values are skipped
                            // instead of throwing.
                            if (lngDataType < MissionCommander.My.MyProject.Forms.fclsMain.UnitDataEntries.Length)
                            {
                                strGround = MissionCommander.My.MyProject.Forms.fclsMain.GetVehName(lngDataType);
                                strTest = L.FixName(new string(MissionCommander.My.MyProject.Forms.fclsMain.UnitDataEntries[lngDataType].Name));
                                if ((strGround != ""))
                                {
                                    // Names ending in "*" are left out; the empty check above
                                    // ensures Substring never runs on an empty string.
                                    if ((strGround.Substring(strGround.Length - 1, 1) != "*"))
                                    {
                                        // Entries read like "<vehicle> <unit> (CT:57)", where 57
                                        // is the class table index i, and getCt later extracts it;
                                        // both lists get identical entries.
                                        cboType1.Items.Add((strGround + " " + strTest + " (CT:" + i + ")"));
                                        cboType2.Items.Add((strGround + " " + strTest + " (CT:" + i + ")"));
                                    }
                                }
                            }
                            break;
                        case 3:
                            //AWACS
                            break;
                        default:
                            break;
                    }
                }
            }
            // Sorting happens after all items are added; the empty string sorts ahead of any text,
            // so index 0 stays the blank entry.
            cboType1.Sorted = true;
            cboType2.Sorted = true;
            //select item 1, since 0 is blank
            if ((cboType1.Items.Count > 2))
            {
                // Index 1 is chosen only when at least two real types exist, since Count includes
                // the blank entry.
                cboType1.SelectedIndex = 1;
            }
        }

        //place the battalions on the objectives
        private void PlaceBattalions()
        {
            this.Cursor = Cursors.WaitCursor;
            int lngType = 0;
            int lngIndex = 0;
            int lngIndex2 = 0;
            int lngCount = 0;
            bool bln2Types = false;

            //get type of current objectives
            lngType = L.TypeToInteger(3, 4, Conversions.ToString(cboObjectives.SelectedItem));
            int rName = System.Convert.ToInt32(numNameStart1.Value);
            lngIndex = getBatType(Conversions.ToString(cboType1.SelectedItem));
            lngIndex2 = getBatType(Conversions.ToString(cboType2.SelectedItem));
            // Without a valid first type nothing is placed and the cursor is restored before
            // returning.
            if (lngIndex == -1)
            {
                this.Cursor = Cursors.Arrow;
                return;
            }
            if (((lngIndex != -1) & (lngIndex2 != -1)))
            {
                bln2Types = true;
            }

            for (int i = 0; (i <= (MissionCommander.My.MyProject.Forms.fclsMain.ObjectiveTable.Length - 1)); i++)
            {
                //check for selected objective
                var obj = MissionCommander.My.MyProject.Forms.fclsMain.ObjectiveTable[i];
                // Objective entity types are offset by 100 into classTableEntries; for example
                // entityType 150 reads entry 50, and types below 100 or past the table end are
                // skipped.
                if ((((obj.entityType - 100) < 0)
                            | ((obj.entityType - 100) >= MissionCommander.My.MyProject.Forms.fclsMain.classTableEntries.Length)))
                {
                    continue;
                }
                // The objective's classInfo_[2] is compared with the objective type number chosen
                // in the combo box.
                int tmpType = MissionCommander.My.MyProject.Forms.fclsMain.classTableEntries[obj.entityType - 100].vuClassData.classInfo_[2];
                if ((((lngType == tmpType)
                            & (obj.owner == Country))
                            & (ObjHasAaaAssigned(i) == false)))
                {
                    int u;
                    if (bln2Types)
                    {
                        // i is the objective's position in ObjectiveTable, not a count of
                        // placements, so the split between the two types follows table positions;
                        // two consecutive matches with the same parity get the same type.
                        if (MissionCommander.My.MyProject.Forms.fclsMain.IsEven(i))
                        {
                            u = lngIndex2;
                            rName = GetRandomeName2();
                        }
                        else
                        {
                            u = lngIndex;
                            rName = GetRandomeName1();
                        }
                    }
                    else
                    {
                        u = lngIndex;
                        rName = GetRandomeName1();
                    }
                    // int.MinValue means the relevant name range has no free number left; the
                    // whole loop stops, including objectives that would use the other range.
                    if (rName == int.MinValue)
                    {
                        break;
                    }
                    // CreateBattalion's result serves as the index of the new row in
                    // BattalionTable, used by the next two lines.
                    int batu = Convert.ToInt32(MissionCommander.My.MyProject.Forms.fclsMain.CreateBattalion(Convert.ToUInt16(u), Country, Convert.ToInt16(rName), obj.id, obj.x, obj.y));
                    MissionCommander.My.MyProject.Forms.fclsMain.BattalionTable[batu].orders = 9;
                    // The OR adds the 32 bit while keeping every other flag bit as it was.
                    MissionCommander.My.MyProject.Forms.fclsMain.BattalionTable[batu].unit_flags = (MissionCommander.My.MyProject.Forms.fclsMain.BattalionTable[batu].unit_flags | 32);
                    lngCount += 1;
                }
            }
            this.Cursor = Cursors.Arrow;
            // The count shows only battalions actually created, so it is lower than the number of
            // matches when a name range ran out.
            MessageBox.Show((Convert.ToString(lngCount) + " AAA battalions created."), "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
            MissionCommander.My.MyProject.Forms.fclsMain.Draw();
        }

        /// <summary>
        /// Parses the CT number from a list entry and returns it only when some UnitDataEntries row
        /// has that Index; the blank entry, a null string or an unknown number give -1.
        /// </summary>
        private short getBatType(string strType)
        {
            int i;
            short sRet = -1;
            if (strType != null)
            {
                i = getCt(strType);
            }
            else
            {
                i = -1;
            }

            if ((i != -1))
            {
                // The loop does not break, so on duplicates the last match wins, though any match
                // returns the same value as i.
                for (int j = 0; (j <= (MissionCommander.My.MyProject.Forms.fclsMain.UnitDataEntries.Length - 1)); j++)
                {
                    if ((i == MissionCommander.My.MyProject.Forms.fclsMain.UnitDataEntries[j].Index))
                    {
                        sRet = MissionCommander.My.MyProject.Forms.fclsMain.UnitDataEntries[j].Index;
                    }
                }
            }

            return sRet;
        }

        private int getCt(string Type)
        {
            int lngStart;
            int lngRet = -1;
            string strTest;
            string strCheck;
            try
            {
                lngStart = Type.LastIndexOf("(");
                if (((lngStart > 0)
                            & (lngStart < Type.Length)))
                {
                    // Skipping four characters jumps past "(CT:", and the next line drops the
                    // closing ")": for "AB (CT:123)" the last "(" is at 3, Substring(7) is "123)",
                    // which leaves "123".
                    strTest = Type.Substring(lngStart + 4);
                    strCheck = strTest.Substring(0, strTest.Length - 1);
                    if (Information.IsNumeric(strCheck))
                    {
                        lngRet = Conversions.ToInteger(strCheck);
                    }
                }
            }
            catch (Exception e)
            {
                // Any exception from the string handling, such as a too-short tail after "(", is
                // discarded, and -1 is returned.
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
            return lngRet;
        }

        private bool ObjHasAaaAssigned(int ObjNr)
        {
            bool bRet = false;
            for (int i = 0; (i <= (MissionCommander.My.MyProject.Forms.fclsMain.BattalionTable.Length - 1)); i++)
            {
                // Any battalion counts, whatever its type or owner, when its aobj number equals
                // the objective's id number.
                if ((MissionCommander.My.MyProject.Forms.fclsMain.BattalionTable[i].aobj.num_ == MissionCommander.My.MyProject.Forms.fclsMain.ObjectiveTable[ObjNr].id.num_))
                {
                    bRet = true;
                    break;
                }
            }
            return bRet;
        }

        /// <summary>
        /// Returns int.MinValue when every number in the range is taken; otherwise the loop below
        /// ends because NameAvailable has shown that at least one free number exists.
        /// </summary>
        private int GetRandomeName1()
        {
            int i;
            if (!NameAvailable(System.Convert.ToInt32(numNameStart1.Value), System.Convert.ToInt32(numNameEnd1.Value)))
            {
                return int.MinValue;
            }
            do
            {
                // Random.Next needs the start value to be no greater than the end value, and the
                // end value itself is never drawn: 1000 to 2000 yields 1000 to 1999.
                i = GetRandom(System.Convert.ToInt32(numNameStart1.Value), System.Convert.ToInt32(numNameEnd1.Value));
            } while ((NameInUse(i, Country) == true));
            return i;
        }

        private int GetRandomeName2()
        {
            int i;
            if (!NameAvailable(System.Convert.ToInt32(numNameStart2.Value), System.Convert.ToInt32(numNameEnd2.Value)))
            {
                return int.MinValue;
            }
            do
            {
                i = GetRandom(System.Convert.ToInt32(numNameStart2.Value), System.Convert.ToInt32(numNameEnd2.Value));
            } while ((NameInUse(i, Country) == true));
            return i;
        }

        /// <summary>
        /// One Random instance is created on first use and then reused, so successive draws come
        /// from a single sequence.
        /// </summary>
        private System.Random rnd = null;

        private int GetRandom(int Min, int Max)
        {
            if (rnd == null) { rnd = new System.Random(); }
            return rnd.Next(Min, Max);
        }

        //return true if GetRandom(Min, Max) can give a number not used by this team
        private bool NameAvailable(int Min, int Max)
        {
            // The bound mirrors Random.Next's exclusive upper limit; when Min equals Max, Math.Max
            // makes the loop test Min alone, matching Next(Min, Min), which returns Min.
            for (int n = Min; n < Math.Max(Min + 1, Max); n++)
            {
                if (NameInUse(n, Country) == false)
                {
                    return true;
                }
            }
            return false;
        }

        //return true if name is in use
        private bool NameInUse(int bName, int country)
        {
            int i;
            int lngType;
            bool bln2Types = false;

            for (int x = 0; (x <= (MissionCommander.My.MyProject.Forms.fclsMain.BattalionTable.Length - 1)); x++)
            {
                if ((MissionCommander.My.MyProject.Forms.fclsMain.BattalionTable[x].owner == country))
                {
                    // entityType is offset by 100 to get the class table index that UnitIsSamOrAaa
                    // expects.
                    i = (MissionCommander.My.MyProject.Forms.fclsMain.BattalionTable[x].entityType - 100);
                    lngType = MissionCommander.My.MyProject.Forms.fclsMain.UnitIsSamOrAaa(i);
                    // A number counts as used only for battalions of the given country whose class
                    // UnitIsSamOrAaa rates above zero; the same number under another team stays
                    // free.
                    if (((lngType > 0) & (MissionCommander.My.MyProject.Forms.fclsMain.BattalionTable[x].name_id == bName)))
                    {
                        bln2Types = true;
                        break;
                    }
                }
            }
            return bln2Types;
        }

    }

}
