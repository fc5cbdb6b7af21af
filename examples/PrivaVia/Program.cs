// Takes a £12.34 chip-and-pin sale through 013 PrivaVia's YesPayChipAndPin, answered by the YesPay terminal stand-in
// (stubs/YesPayTerminal, run here in-process on this program's working folder, where C:\YESEFT lands), prints the
// result, and prints the customer receipt through crptChipandPinReceipt (Crystal stand-in: the Spool folder).
// Run: xvfb-run -a mono examples/PrivaVia/bin/Debug/PrivaViaExample.exe
using System;
using System.Data;
using System.Windows.Forms;
using PrivaVia;

static class Program
{
    [STAThread]
    static void Main()
    {
        new YesPayTerminal.Terminal(Environment.CurrentDirectory).Start();
        var card = new YesPayChipAndPin();
        card.InitializeChipAndPin(@"C:\YESEFT", "input.txt", @"C:\YESEFT\FILE", "output.txt", @"C:\YESEFT",
            "MainReceipt.txt", "CustomerReceipt.txt", 12.34f, YesPayChipAndPin.TransactionType.Sales, "EX0001");
        card.setCardTransactionFinished((result, c) =>
        {
            Console.WriteLine("Result: " + result);
            Console.Write(c.CustomerReceiptText);
            var lines = new DataTable("Receipt");
            lines.Columns.Add("Line");
            foreach (var line in c.CustomerReceiptText.Split('\n')) lines.Rows.Add(line);
            var receipt = new crptChipandPinReceipt();
            receipt.SetDataSource(lines);
            receipt.PrintOptions.PrinterName = "POSPrinter";
            receipt.PrintToPrinter(1, false, 0, 0);
            Application.Exit();
        });
        card.ActivateChipAndPin();
        Application.Run();
        card.KillFileSystemWatcher();
    }
}
