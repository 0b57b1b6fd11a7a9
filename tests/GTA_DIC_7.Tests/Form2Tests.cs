/*
 * These tests drive Form2 through its buttons in a temporary folder laid out like a game folder.
 * The constructor creates a data subfolder with five files and an empty gta_sa.exe, makes the
 * folder the current directory, and only then builds Form2. Dispose closes every open form before
 * it deletes the folder. Each data file holds its own name plus " Daten", so an assertion on
 * TextBox1 shows which file was read.
 */
namespace GTA_DIC_7.Tests
{
    using System;
    using System.IO;
    using System.Linq;
    using System.Windows.Forms;
    using GTA_DIC_7.My;
    using Xunit;

    // Form2 in a game folder of the test's own, as the program shows it.
    public class Form2Tests : IDisposable
    {
        /// <summary>
        /// The order matches Button4 to Button8, so index i pairs buttons[i] with DataFiles[i] in
        /// DataFileButtonsLoadTheFileAndRememberIt.
        /// </summary>
        private static readonly string[] DataFiles = { "weapon.dat", "carcols.dat", "carmods.dat", "handling.cfg", "vehicles.ide" };
        /// <summary>
        /// Each test instance gets a new random name, so every test has its own folder and form.
        /// </summary>
        private readonly string game = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        private readonly Form2 form;

        public Form2Tests()
        {
            Directory.CreateDirectory(Path.Combine(game, "data"));
            File.WriteAllText(Path.Combine(game, "gta_sa.exe"), "");
            foreach (string name in DataFiles)
            {
                File.WriteAllText(Data(name), name + " Daten");
            }
            // Files written without a chosen path, such as untitledwork.txt, are expected in this
            // folder.
            Environment.CurrentDirectory = game;
            form = new Form2();
        }

        public void Dispose()
        {
            // ToList takes a copy first, because disposing a form removes it from
            // Application.OpenForms while the loop is enumerating it.
            foreach (Form open in Application.OpenForms.Cast<Form>().ToList())
            {
                open.Dispose();
            }
            form.Dispose();
            // The process leaves the folder before deleting it, because Windows cannot remove a
            // process's current directory.
            Environment.CurrentDirectory = Path.GetTempPath();
            Directory.Delete(game, true);
        }

        private string Data(string name)
        {
            return Path.Combine(game, "data", name);
        }

        // Runs the click and answers the modal dialog that it opens with its AcceptButton; gives the dialog's title.
        private static string Answer(Action click)
        {
            string title = null;
            // A Windows Forms timer ticks through the message loop, so it keeps firing inside the
            // modal dialog's own loop while click() is blocked.
            Timer timer = new Timer { Interval = 100 };
            timer.Tick += (sender, e) =>
            {
                Form dialog = Application.OpenForms.Cast<Form>().FirstOrDefault(open => open.Modal);
                if (dialog != null)
                {
                    // The timer stops before answering, so a later dialog from the same click is
                    // left alone. If no dialog appears, title stays null.
                    timer.Stop();
                    title = dialog.Text;
                    ((IButtonControl)dialog.AcceptButton).PerformClick();
                }
            };
            timer.Start();
            click();
            timer.Dispose();
            return title;
        }

        [Fact]
        public void StartWithoutGameWarnsAndDisablesTheGameButtons()
        {
            // The executable is removed after Form2 is built, and the warning still appears, so
            // the check runs when the form is shown.
            File.Delete(Path.Combine(game, "gta_sa.exe"));
            Assert.Equal("Error", Answer(form.Show));
            Assert.All(new[] { form.Button4, form.Button5, form.Button6, form.Button7, form.Button8, form.Button9, form.Button10 }, button => Assert.False(button.Enabled));
            Assert.False(MyProject.Forms.Form4.Button1.Enabled);
        }

        [Fact]
        public void DataFileButtonsLoadTheFileAndRememberIt()
        {
            form.Show();
            Button[] buttons = { form.Button4, form.Button5, form.Button6, form.Button7, form.Button8 };
            for (int i = 0; i < buttons.Length; i++)
            {
                buttons[i].PerformClick();
                Assert.Equal(DataFiles[i] + " Daten", form.TextBox1.Text);
                // TextBox4 keeps the path relative to the game folder, with a leading backslash.
                Assert.Equal(@"\data\" + DataFiles[i], form.TextBox4.Text);
            }
            File.Delete(Data("weapon.dat"));
            // The last loop pass loaded vehicles.ide through Button8. A failed load of the deleted
            // weapon.dat shows "Error" and leaves that remembered path in place.
            Assert.Equal("Error", Answer(form.Button4.PerformClick));
            Assert.Equal(@"\data\vehicles.ide", form.TextBox4.Text);
        }

        [Fact]
        public void LadenLoadsAndBacksUpAFileThatSaprenStromWritesBack()
        {
            form.Show();
            form.OpenFileDialog1.FileName = Data("handling.cfg");
            Answer(form.Button1.PerformClick);
            Assert.Equal("handling.cfg Daten", form.TextBox1.Text);
            // Loading also leaves a .bak copy of the file's old content. Button9 then writes the
            // edited text back over the loaded file.
            Assert.Equal("handling.cfg Daten", File.ReadAllText(Data("handling.cfg.bak")));
            form.TextBox1.Text = "geändert";
            form.Button9.PerformClick();
            Assert.Equal("geändert", File.ReadAllText(Data("handling.cfg")));
        }

        [Fact]
        public void SparenWritesTheTextToThePickedFile()
        {
            form.Show();
            form.TextBox1.Text = "gespeichert";
            form.SaveFileDialog1.FileName = Path.Combine(game, "neu.txt");
            Answer(form.Button2.PerformClick);
            Assert.Equal("gespeichert", File.ReadAllText(Path.Combine(game, "neu.txt")));
        }

        [Fact]
        public void BackupWritesBesideTheCurrentFileOrToUntitledwork()
        {
            form.Show();
            form.TextBox1.Text = "ohne Datei";
            form.Button10.PerformClick();
            // With no file loaded yet, the backup goes to untitledwork.txt in the current
            // directory.
            Assert.Equal("ohne Datei", File.ReadAllText(Path.Combine(game, "untitledwork.txt")));
            form.Button4.PerformClick();
            form.TextBox1.Text = "Sicherung";
            form.Button10.PerformClick();
            // Once weapon.dat is loaded, the backup goes to weapon.dat.bak and the file itself
            // keeps its content.
            Assert.Equal("Sicherung", File.ReadAllText(Data("weapon.dat.bak")));
            Assert.Equal("weapon.dat Daten", File.ReadAllText(Data("weapon.dat")));
        }

        [Fact]
        public void SaprenStromWritesOverTheCurrentFileOrToUntitledwork()
        {
            form.Show();
            form.TextBox1.Text = "ohne Datei";
            form.Button9.PerformClick();
            Assert.Equal("ohne Datei", File.ReadAllText(Path.Combine(game, "untitledwork.txt")));
            form.Button8.PerformClick();
            form.TextBox1.Text = "neue Fahrzeuge";
            form.Button9.PerformClick();
            Assert.Equal("neue Fahrzeuge", File.ReadAllText(Data("vehicles.ide")));
        }

        [Fact]
        public void SucheSelectsTheTextIgnoringCase()
        {
            form.Show();
            form.TextBox1.Text = "Alpha Beta";
            form.TextBox2.Text = "BETA";
            form.Button3.PerformClick();
            // "BETA" matches "Beta" at index 6 of "Alpha Beta", ignoring case, which gives start 6
            // and length 4.
            Assert.Equal(6, form.TextBox1.SelectionStart);
            Assert.Equal(4, form.TextBox1.SelectionLength);
        }

        [Fact]
        public void KopierenSchnittAndFuegenUseTheClipboard()
        {
            form.Show();
            form.TextBox1.Text = "eins zwei";
            form.TextBox1.Select(0, 4);
            // Button14 copies "eins". Pasting at the end (9) with Button13 gives "eins zweieins".
            // Cutting "zwei" (5, 4) with Button15 gives "eins eins" and puts "zwei" on the
            // clipboard. Pasting at 0 then gives "zweieins eins".
            form.Button14.PerformClick();
            form.TextBox1.Select(9, 0);
            form.Button13.PerformClick();
            Assert.Equal("eins zweieins", form.TextBox1.Text);
            form.TextBox1.Select(5, 4);
            form.Button15.PerformClick();
            Assert.Equal("eins eins", form.TextBox1.Text);
            form.TextBox1.Select(0, 0);
            form.Button13.PerformClick();
            Assert.Equal("zweieins eins", form.TextBox1.Text);
        }

        [Fact]
        public void AlleLoeschenClearsTheText()
        {
            form.Show();
            form.TextBox1.Text = "weg";
            form.Button11.PerformClick();
            Assert.Equal("", form.TextBox1.Text);
        }

        [Fact]
        public void UeberShowsForm4()
        {
            form.Show();
            form.Button16.PerformClick();
            Assert.True(MyProject.Forms.Form4.Visible);
        }

        [Fact]
        public void AusfahrtEndsTheProgram()
        {
            // Main runs through the assembly's entry point, and this timer ticks inside its
            // ShowDialog loop. Tick 5 clicks Ausfahrt. Tick 50 closes the form only so that a
            // hanging run ends, and the assertion then fails.
            int ticks = 0;
            Form2 shown = null;
            Timer timer = new Timer { Interval = 100 };
            timer.Tick += (sender, e) =>
            {
                // The first Form2 found is kept, so later ticks still reach it after Button17 has
                // hidden it.
                shown = shown ?? Application.OpenForms.OfType<Form2>().FirstOrDefault();
                if (++ticks == 5)
                {
                    shown.Button17.PerformClick();
                }
                else if (ticks == 50)
                {
                    shown.Close();
                }
            };
            timer.Start();
            typeof(Form2).Assembly.EntryPoint.Invoke(null, null);
            timer.Dispose();
            // Fewer than 50 ticks means ShowDialog returned because of the Ausfahrt click, not the
            // fallback close.
            Assert.True(ticks < 50);
        }
    }
}
