Imports System.Data
Imports System.Data.OleDb
Imports QSTIME10.UI.Common
Partial Public Class clsDB
    ''' <summary>
    ''' Each instance owns these three connections. They are created without a connection string, so
    ''' a caller must set ConnectionString before calling Open; nothing in this file opens them.
    ''' DB_CLOSE closes conFIL and conTMP but not conFIL_LCK, so conFIL_LCK stays in whatever state
    ''' its users leave it.
    ''' </summary>
    Public conFIL As New OleDbConnection
    Public conTMP As New OleDbConnection
    Public conFIL_LCK As New OleDbConnection
    ''' <summary>
    ''' The builder is created without a DataAdapter. ADO.NET generates insert, update and delete
    ''' commands only for the adapter held in its DataAdapter property, and builds them from that
    ''' adapter's select command. So one builder serves one adapter at a time, and assigning a
    ''' different adapter moves it over.
    ''' </summary>
    Public cmb As New OleDbCommandBuilder
    ''' <summary>
    ''' From here on, each group is a command, an adapter and a table. The fields are not linked to
    ''' each other: an adapter has no SelectCommand or connection until other code assigns the
    ''' paired command and sets its CommandText and Connection, and Fill fails before that. Fields
    ''' declared with Dim are private to clsDB and usable only from its partial parts, while Public
    ''' ones are open to the whole application.
    ''' </summary>
    Dim cmCA As New OleDb.OleDbCommand
    Dim daCA As New OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Every table starts with no columns, and the first Fill builds them from the result schema. A
    ''' later Fill into the same table adds rows instead of replacing them, unless the table is
    ''' cleared first or has a primary key to merge on.
    ''' </summary>
    Dim dtCA As New DataTable
    Public cmEX As New OleDb.OleDbCommand
    Public daEX As New OleDb.OleDbDataAdapter
    Public dtEX As New DataTable
    Public cmLD As New OleDb.OleDbCommand
    Public daLD As New OleDb.OleDbDataAdapter
    Public dtLD As New DataTable
    Public cmBL As New OleDb.OleDbCommand
    Public daBL As New OleDb.OleDbDataAdapter
    Public dtBL As New DataTable
    Public cmMEN As New OleDb.OleDbCommand
    Public daMEN As New OleDb.OleDbDataAdapter
    Public dtMEN As New DataTable
    Public cmOJ As New OleDb.OleDbCommand
    Public daOJ As New OleDb.OleDbDataAdapter
    Public dtOJ As New DataTable

    ''' <summary>
    ''' Like the CA group, the PA, BK, BP and LP groups are declared with Dim, so only code inside
    ''' clsDB can fill or update them.
    ''' </summary>
    Dim cmPA As New OleDb.OleDbCommand
    Dim daPA As New OleDb.OleDbDataAdapter
    Dim dtPA As New DataTable

    Dim cmBK As New OleDb.OleDbCommand
    Dim daBK As New OleDb.OleDbDataAdapter
    Dim dtBK As New DataTable

    Dim cmBP As New OleDb.OleDbCommand
    Dim daBP As New OleDb.OleDbDataAdapter
    Dim dtBP As New DataTable

    Public cmLE As New OleDb.OleDbCommand
    Public daLE As New OleDb.OleDbDataAdapter
    Public dtLE As New DataTable

    Dim cmLP As New OleDb.OleDbCommand
    Dim daLP As New OleDb.OleDbDataAdapter
    Dim dtLP As New DataTable

    Public cmAK As New OleDb.OleDbCommand
    Public daAK As New OleDb.OleDbDataAdapter
    Public dtAK As New DataTable
    ''' <summary>
    ''' A group whose name ends in F or F2 is a complete set of its own. Filling or updating it
    ''' leaves the table of the group without the suffix unchanged.
    ''' </summary>
    Public cmAKF As New OleDb.OleDbCommand
    Public daAKF As New OleDb.OleDbDataAdapter
    Public dtAKF As New DataTable
    Public cmAM As New OleDb.OleDbCommand
    Public daAM As New OleDb.OleDbDataAdapter
    Public dtAM As New DataTable
    Public cmAMF As New OleDb.OleDbCommand
    Public daAMF As New OleDb.OleDbDataAdapter
    Public dtAMF As New DataTable
    Public cmAT As New OleDb.OleDbCommand
    Public daAT As New OleDb.OleDbDataAdapter
    Public dtAT As New DataTable
    Public cmATF As New OleDb.OleDbCommand
    Public daATF As New OleDb.OleDbDataAdapter
    Public dtATF As New DataTable
    Public cmAZ As New OleDb.OleDbCommand
    Public daAZ As New OleDb.OleDbDataAdapter
    Public dtAZ As New DataTable
    Public cmAZF As New OleDb.OleDbCommand
    Public daAZF As New OleDb.OleDbDataAdapter
    Public dtAZF As New DataTable
    Public cmMT As New OleDb.OleDbCommand
    Public daMT As New OleDb.OleDbDataAdapter
    Public dtMT As New DataTable

    Public cmTP As New OleDb.OleDbCommand
    Public daTP As New OleDb.OleDbDataAdapter
    Public dtTP As New DataTable
    Public cmPM As New OleDb.OleDbCommand
    Public daPM As New OleDb.OleDbDataAdapter
    Public dtPM As New DataTable


    Public cmUP As New OleDb.OleDbCommand
    Public daUP As New OleDb.OleDbDataAdapter
    Public dtUP As New DataTable
    Public cmUPF As New OleDb.OleDbCommand
    Public daUPF As New OleDb.OleDbDataAdapter
    Public dtUPF As New DataTable
    Public cmUL As New OleDb.OleDbCommand
    Public daUL As New OleDb.OleDbDataAdapter
    Public dtUL As New DataTable

    ''' <summary>
    ''' Every public group is shared, mutable state. The next caller sees whatever command text,
    ''' connection or rows a previous caller left in it, so code that reuses a group should set the
    ''' command and clear or refill the table rather than rely on what is already there.
    ''' </summary>
    Public cm0 As New OleDb.OleDbCommand
    Public da0 As New OleDb.OleDbDataAdapter
    Public dt0 As New DataTable

    Public cmAB As New OleDb.OleDbCommand
    Public daAB As New OleDb.OleDbDataAdapter
    Public dtAB As New DataTable
    Public cmABF As New OleDb.OleDbCommand
    Public daABF As New OleDb.OleDbDataAdapter
    Public dtABF As New DataTable
    Public cmAC As New OleDb.OleDbCommand
    Public daAC As New OleDb.OleDbDataAdapter
    Public dtAC As New DataTable
    Public cmACF As New OleDb.OleDbCommand
    Public daACF As New OleDb.OleDbDataAdapter
    Public dtACF As New DataTable
    Public cmAU As New OleDb.OleDbCommand
    Public daAU As New OleDb.OleDbDataAdapter
    Public dtAU As New DataTable
    Public cmAUF As New OleDb.OleDbCommand
    Public daAUF As New OleDb.OleDbDataAdapter
    Public dtAUF As New DataTable
    Public cmBUK As New OleDb.OleDbCommand
    Public daBUK As New OleDb.OleDbDataAdapter
    Public dtBUK As New DataTable
    Public cmBUKF As New OleDb.OleDbCommand
    Public daBUKF As New OleDb.OleDbDataAdapter
    Public dtBUKF As New DataTable
    Public cmBUP As New OleDb.OleDbCommand
    Public daBUP As New OleDb.OleDbDataAdapter
    Public dtBUP As New DataTable
    Public cmBUPF As New OleDb.OleDbCommand
    Public daBUPF As New OleDb.OleDbDataAdapter
    Public dtBUPF As New DataTable
    Public cmBS As New OleDb.OleDbCommand
    Public daBS As New OleDb.OleDbDataAdapter
    Public dtBS As New DataTable
    Public cmEP As New OleDb.OleDbCommand
    Public daEP As New OleDb.OleDbDataAdapter
    Public dtEP As New DataTable
    Public cmEPF As New OleDb.OleDbCommand
    Public daEPF As New OleDb.OleDbDataAdapter
    Public dtEPF As New DataTable
    Public cmEPF2 As New OleDb.OleDbCommand
    Public daEPF2 As New OleDb.OleDbDataAdapter
    Public dtEPF2 As New DataTable
    Public cmFT As New OleDb.OleDbCommand
    Public daFT As New OleDb.OleDbDataAdapter
    Public dtFT As New DataTable
    Public cmFTF As New OleDb.OleDbCommand
    Public daFTF As New OleDb.OleDbDataAdapter
    Public dtFTF As New DataTable
    Public cmKW As New OleDb.OleDbCommand
    Public daKW As New OleDb.OleDbDataAdapter
    Public dtKW As New DataTable
    Public cmKWF As New OleDb.OleDbCommand
    Public daKWF As New OleDb.OleDbDataAdapter
    Public dtKWF As New DataTable
    Public cmKS As New OleDb.OleDbCommand
    Public daKS As New OleDb.OleDbDataAdapter
    Public dtKS As New DataTable
    Public cmKSF As New OleDb.OleDbCommand
    Public daKSF As New OleDb.OleDbDataAdapter
    Public dtKSF As New DataTable

    ''' <summary>
    ''' All these objects are created when a clsDB instance is constructed, whether or not they are
    ''' ever used. A second instance gets its own separate commands, adapters and tables, and does
    ''' not see rows filled through the first.
    ''' </summary>
    Public cmLZ As New OleDb.OleDbCommand
    Public daLZ As New OleDb.OleDbDataAdapter
    Public dtLZ As New DataTable

    Public cmMA As New OleDb.OleDbCommand
    Public daMA As New OleDb.OleDbDataAdapter
    Public dtMA As New DataTable

    Public cmMO As New OleDb.OleDbCommand
    Public daMO As New OleDb.OleDbDataAdapter
    Public dtMO As New DataTable
    
    Public cmMOF As New OleDb.OleDbCommand
    Public daMOF As New OleDb.OleDbDataAdapter
    Public dtMOF As New DataTable

    Public cmPF As New OleDb.OleDbCommand
    Public daPF As New OleDb.OleDbDataAdapter
    Public dtPF As New DataTable
    Public cmPFF As New OleDb.OleDbCommand
    Public daPFF As New OleDb.OleDbDataAdapter
    Public dtPFF As New DataTable
    Public cmPN As New OleDb.OleDbCommand
    Public daPN As New OleDb.OleDbDataAdapter
    Public dtPN As New DataTable
    Public cmPNF As New OleDb.OleDbCommand
    Public daPNF As New OleDb.OleDbDataAdapter
    Public dtPNF As New DataTable
    Public cmPNF2 As New OleDb.OleDbCommand
    Public daPNF2 As New OleDb.OleDbDataAdapter
    Public dtPNF2 As New DataTable
    Public cmPK As New OleDb.OleDbCommand
    Public daPK As New OleDb.OleDbDataAdapter
    Public dtPK As New DataTable
    Public cmPKF As New OleDb.OleDbCommand
    Public daPKF As New OleDb.OleDbDataAdapter
    Public dtPKF As New DataTable
    Public cmPR As New OleDb.OleDbCommand
    Public daPR As New OleDb.OleDbDataAdapter
    Public dtPR As New DataTable
    Public cmSO As New OleDb.OleDbCommand
    Public daSO As New OleDb.OleDbDataAdapter
    Public dtSO As New DataTable
    Public cmSU As New OleDb.OleDbCommand
    Public daSU As New OleDb.OleDbDataAdapter
    Public dtSU As New DataTable
    Public cmSUF As New OleDb.OleDbCommand
    Public daSUF As New OleDb.OleDbDataAdapter
    Public dtSUF As New DataTable
    Public cmUA As New OleDb.OleDbCommand
    Public daUA As New OleDb.OleDbDataAdapter
    Public dtUA As New DataTable
    Public cmUAF As New OleDb.OleDbCommand
    Public daUAF As New OleDb.OleDbDataAdapter
    Public dtUAF As New DataTable
    Public cmUAF2 As New OleDb.OleDbCommand
    Public daUAF2 As New OleDb.OleDbDataAdapter
    Public dtUAF2 As New DataTable
    Public cmXK As New OleDb.OleDbCommand
    Public daXK As New OleDb.OleDbDataAdapter
    Public dtXK As New DataTable
    Public cmXKF As New OleDb.OleDbCommand
    Public daXKF As New OleDb.OleDbDataAdapter
    Public dtXKF As New DataTable
    Public cmXP As New OleDb.OleDbCommand
    Public daXP As New OleDb.OleDbDataAdapter
    Public dtXP As New DataTable
    Public cmXPF As New OleDb.OleDbCommand
    Public daXPF As New OleDb.OleDbDataAdapter
    Public dtXPF As New DataTable

    Public cmZM As New OleDb.OleDbCommand
    Public daZM As New OleDb.OleDbDataAdapter
    Public dtZM As New DataTable
    Public cmZMF As New OleDb.OleDbCommand
    Public daZMF As New OleDb.OleDbDataAdapter
    Public dtZMF As New DataTable
    Public cmZT As New OleDb.OleDbCommand
    Public daZT As New OleDb.OleDbDataAdapter
    Public dtZT As New DataTable
    Public cmZTF As New OleDb.OleDbCommand
    Public daZTF As New OleDb.OleDbDataAdapter
    Public dtZTF As New DataTable


    ''' <summary>
    ''' Closes the two per-instance connections and the two shared ones in a fixed order. Calling
    ''' Close on an OleDbConnection that is already closed does not fail, so repeated calls are fine
    ''' for connections that exist. Because conLOC and conMES are shared, closing them here closes
    ''' them for every instance.
    ''' </summary>
    Public Function DB_CLOSE() As Boolean
        conFIL.Close()
        ' If conLOC was never assigned, this Close throws NullReferenceException. In that case
        ' conFIL is already closed, conTMP and conMES stay open, and no value is returned. The
        ' same happens for conMES two lines below, after conTMP has been closed.
        conLOC.Close()
        conTMP.Close()
        conMES.Close()
        ' The result is always True. A failure shows up only as an exception from one of the Close
        ' calls above, so callers that test the return value never see False.
        Return True
    End Function
End Class
