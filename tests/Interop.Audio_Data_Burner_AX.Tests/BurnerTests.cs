/*
 * Tests the burner control's events against a temporary writer folder. Each test builds its own
 * folder and control, adds generated files and calls Burn, Cancel, OpenDrive or CloseDrive. It
 * then checks which events arrive, in what order and with what arguments. PumpUntil processes
 * window messages so events raised after a call returns can reach the handlers.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Audio_Data_Burner_AX;
using AxAudio_Data_Burner_AX;
using Microsoft.VisualBasic;
using Xunit;

// Each test makes its own writers folder: writer "D (CD-RW)" writing at 176 or 352 KB/s.
public class BurnerTests : IDisposable
{
    /// <summary>
    /// A random name under the temp path keeps each test's folder apart; Dispose deletes it
    /// recursively.
    /// </summary>
    private readonly string root = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
    private readonly string disc;
    private readonly AxcAudioDataBurner burner;

    public BurnerTests()
    {
        string writer = Directory.CreateDirectory(Path.Combine(root, "drives", "D (CD-RW)")).FullName;
        // The two listed values, 176 and 352, are the speeds the tests pass to Burn.
        File.WriteAllText(Path.Combine(writer, "speeds.txt"), "176\n352\n");
        disc = Path.Combine(writer, "disc");
        // Set before the control is created, and pointed at the folder that holds the writer
        // subfolder.
        Environment.SetEnvironmentVariable("BURNER_DRIVES", Path.Combine(root, "drives"));
        burner = new AxcAudioDataBurner();
    }

    public void Dispose()
    {
        burner.Dispose();
        Directory.Delete(root, true);
    }

    private string AudioFile(string name, int size)
    {
        string path = Path.Combine(root, name);
        // Each byte is i * 7 truncated to a byte, so i = 40 gives 280, stored as 24; the copy
        // checks compare these bytes exactly.
        File.WriteAllBytes(path, Enumerable.Range(0, size).Select(i => (byte)(i * 7)).ToArray());
        return path;
    }

    /// <summary>
    /// Polls for up to 20 seconds, calling DoEvents between 10 ms sleeps; the final assert fails
    /// the test on timeout.
    /// </summary>
    private static void PumpUntil(Func<bool> done)
    {
        Stopwatch watch = Stopwatch.StartNew();
        while (!done() && watch.Elapsed < TimeSpan.FromSeconds(20))
        {
            Application.DoEvents();
            System.Threading.Thread.Sleep(10);
        }
        Assert.True(done());
    }

    [Fact]
    public void BurnRaisesEveryEventWithItsArguments()
    {
        var seen = new List<string>();
        var percents = new List<short>();
        // A handler called with any other sender records "?", which breaks the sequence check
        // below.
        burner.StartBurning += (sender, e) => seen.Add(sender == burner ? "start" : "?");
        burner.BurnProgress += (sender, e) => percents.Add(e.nPercent);
        burner.ClosingSession += (sender, e) => seen.Add("closing");
        burner.Finished += (sender, e) => seen.Add("finished");
        string first = AudioFile("a.mp3", 50000), second = AudioFile("b.wav", 30000);
        Assert.True(burner.FileAdd(first));
        Assert.True(burner.FileAdd(second));

        burner.Burn("D", 352);
        PumpUntil(() => seen.Contains("finished"));

        Assert.Equal(new[] { "start", "closing", "finished" }, seen);
        Assert.True(percents.Count > 1);
        // Percentages must never decrease and must end at 100.
        Assert.Equal(percents.OrderBy(p => p), percents);
        Assert.Equal(100, percents.Last());
        Assert.Equal(File.ReadAllBytes(first), File.ReadAllBytes(Path.Combine(disc, "a.mp3")));
        Assert.Equal(File.ReadAllBytes(second), File.ReadAllBytes(Path.Combine(disc, "b.wav")));
    }

    [Fact]
    public void BurnFailuresArriveAsErrorEvents()
    {
        var errors = new List<int>();
        // A missing description records 0, so every expected code must come with text.
        burner.Error += (sender, e) => errors.Add(string.IsNullOrEmpty(e.errDescription) ? 0 : e.errNum);
        burner.Finished += (sender, e) => errors.Add(-1);

        burner.Burn("D", 176);
        // Checked before any pumping, so this error must be raised before Burn returns.
        Assert.Equal(new[] { 3 }, errors);
        burner.FileAdd(AudioFile("a.mp3", 50000));
        burner.Burn("X", 176);
        burner.OpenDrive("D");
        burner.Burn("D", 176);
        burner.CloseDrive("D");
        Directory.CreateDirectory(disc);
        File.WriteAllText(Path.Combine(disc, "old.txt"), "written before");
        burner.Burn("D", 176);
        File.Delete(Path.Combine(disc, "old.txt"));
        burner.Burn("D", 176);
        burner.Burn("D", 176);
        burner.Cancel();
        PumpUntil(() => true);

        // One code per failing call, in call order; no -1 means Finished must not run.
        Assert.Equal(new[] { 3, 2, 2, 4, 1, 5 }, errors);
    }

    [Fact]
    public void RemovingOneSubscriptionLeavesTheOthers()
    {
        // Creates the component by name and subscribes through the event provider, not the hosted
        // control.
        var component = (cAudioDataBurner)Interaction.CreateObject("Audio_Data_Burner_AX.cAudioDataBurner");
        var provider = new __cAudioDataBurner_EventProvider(component);
        __cAudioDataBurner_Event events = provider;
        var seen = new List<string>();
        Audio_Data_Burner_AX.__cAudioDataBurner_ErrorEventHandler first = (errNum, errDescription) => seen.Add("first");
        events.Error += first;
        events.Error += (errNum, errDescription) => seen.Add("second");
        events.StartBurning += () => seen.Add("start");

        // Only the first Error handler is removed, so the burn without files reaches just
        // "second".
        events.Error -= first;
        component.Burn("D", 176);
        component.FileAdd(AudioFile("a.mp3", 1000));
        component.Burn("D", 176);
        Assert.Equal(new[] { "second", "start" }, seen);

        provider.Dispose();
        component.Cancel();
        // After the provider is disposed, Cancel must add no entries.
        Assert.Equal(new[] { "second", "start" }, seen);
    }
}
