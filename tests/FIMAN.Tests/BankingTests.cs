using BankingApplicationComponents;
using HBCINet;
using Xunit;

public class BankingTests
{
    private static BACSegment OpenAccountSegment(string segmentType)
    {
        BACContact contact = (BACContact)new BACBankingClass().NewCustomer(280, "10020030", "kunde1");
        contact.Accounts.Add(new BACAccountClass { AccountNumber = "4711", BankCode = "10020030", CountryCode = "280" });
        BAC.Contact = contact;
        BAC.SelectAccount(contact, 0);
        BAC.NewDialogUI(contact);
        BACSegment segment = BAC.CreateTransactionSegment(segmentType);
        BAC.SetAuftraggeberKontoverbindung(segment);
        return segment;
    }

    [Fact]
    public void TransferInOpenDialogIsReportedAccepted()
    {
        BACSegment segment = OpenAccountSegment("HKUEB");
        BAC.Dialog.BeginDialog();
        Assert.True(BAC.Online);
        Assert.Equal("4711", segment["AuftraggeberKontoverbindung1", "Kontonummer1"]);
        HBCINet.Helper.Report report = BAC.ReportResult((BACMessage)BAC.Dialog.ExecuteSegment(segment), segment);
        Assert.True(report.RueckgabeStatus);
        Assert.Equal("Auftrag entgegengenommen. (0010)", report.RueckgabeText);
    }

    [Fact]
    public void SegmentWithoutDialogGetsNoAnswer()
    {
        BACSegment segment = OpenAccountSegment("HKSAL");
        HBCINet.Helper.Report report = BAC.ReportResult((BACMessage)BAC.Dialog.ExecuteSegment(segment), segment);
        Assert.False(report.RueckgabeStatus);
        Assert.Equal("Keine Rückmeldung vom Kreditinstitut!", report.RueckgabeText);
    }

    [Fact]
    public void ErrorCodeOfMessageAddsHintAndFails()
    {
        OpenAccountSegment("HKSAL");
        BACSegmentClass ack = new BACSegmentClass("HIRMG", 2);
        ack[2, 1] = "3060"; ack[2, 3] = "Teilweise";
        ack[3, 1] = "9941"; ack[3, 3] = "TAN falsch"; ack[3, 4] = "A";
        HBCINet.Helper.Report report = BAC.ReportResult(new BACMessageClass { Acknowledgement = ack });
        Assert.False(report.RueckgabeStatus);
        Assert.Equal("TAN falsch,A (9941) TAN ungültig! ", report.RueckgabeText);
    }
}
