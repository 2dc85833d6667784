/*
 * Checks a served page end to end: each test calls Click, which GETs the page, copies its hidden
 * inputs into a post that names one button, then reads one span from the reply and compares it
 * with a locally computed value.
 */
using System.Text.RegularExpressions;
using Xunit;

namespace PartiallyTrust.Tests;

// The three buttons of 005's WebForm1 as start.sh serves it.
public class WebForm1Tests
{
    const string Page = "http://127.0.0.1:8080/005_B50161PartiallyTrust/WebForm1.aspx";
    static readonly HttpClient Client = new();

    // Clicks the button: posts the page back with its own hidden fields, and returns the label's content.
    static async Task<string> Click(string button, string label)
    {
        // The pattern needs the attributes in the order name, id, value; hidden inputs written any
        // other way are not posted.
        var form = Regex.Matches(await Client.GetStringAsync(Page), "<input type=\"hidden\" name=\"(\\w+)\" id=\"\\w+\" value=\"([^\"]*)\"")
            .Select(m => KeyValuePair.Create(m.Groups[1].Value, m.Groups[2].Value))
            .Append(KeyValuePair.Create(button, "x"));
        var response = await Client.PostAsync(Page, new FormUrlEncodedContent(form));
        var html = await response.EnsureSuccessStatusCode().Content.ReadAsStringAsync();
        // The lazy match stops at the first closing span; if the span is missing, this returns an
        // empty string.
        return Regex.Match(html, $"<span id=\"{label}\">(.*?)</span>", RegexOptions.Singleline).Groups[1].Value;
    }

    [Fact]
    public async Task Button1ShowsTheComputerName() =>
        Assert.Equal(Environment.GetEnvironmentVariable("COMPUTERNAME"), await Click("Button1", "Label2"));

    [Fact]
    public async Task Button2ShowsBootIni() =>
        Assert.Equal(File.ReadAllText(Path.Combine(AppContext.BaseDirectory, "boot.ini")), await Click("Button2", "Label4"));

    [Fact]
    public async Task Button3ShowsTheCurrentUser() =>
        Assert.Equal(Environment.UserName, await Click("Button3", "Label6"));
}
