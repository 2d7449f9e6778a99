<script type="text/javascript">
    function OnClientSearch(sender, args) {
        var item = args.get_dataItem();
        document.getElementById("PasswordListID").value = item.PasswordListID;
        document.getElementById("PasswordID").value = item.PasswordID;
        document.getElementById("TreePathUserName").value = item.TreePathUserName;
    }
</script>
                                                      
 
                                     <table style="border: 0px; padding: 6px 10px 6px 10px;">
                                            <tr>
                                                <td style="vertical-align: top;">                                                                                    
</td>
                                                <td>
                                                    Teamviewer sessions connect to the host through its Teamviewer ID.
                                                    The linked credential must hold the Teamviewer password of the host
                                                    (or of the account that the host is assigned to); the user name is
                                                    not used.
                                                </td>
                                            </tr>
                                        </table>
                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                
</td>
                                                <td>
                                                    SQL Server sessions open a SQL Server connection to the host.
                                                    The linked credential's user name and password are used for SQL
                                                    Server authentication; leave the user name empty to connect with
                                                    Windows authentication instead.
                                                </td>
                                            </tr>
                                        </table>
                                                                                                                                                                                                                                                                                                                                                                                                                                               

            <div style="padding: 10px 12px 10px 12px;">
                                <table style="border: 0px; width: 100%;">
                                    <tr>
                                        <td style="height: 25px; width: 160px; vertical-align: top;">                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                           
<br />
                                            <span class="hint">Comma-separated; a host matches when its name contains any of the values (case ignored). Empty matches every host.</span>
                                        </td>
                                    </tr>
                                    <tr>
                                        <td style="height: 25px; width: 160px; vertical-align: top;">                                                
<br />
                    <span class="hint">Comma-separated; hosts whose name contains any value are left out.</span>
                                        </td>
                                    </tr>
                                    <tr>
                                        <td style="height: 25px; width: 160px;">    

            </div>
                                                                                                                                                                                                                                                                        
 Add Remote Session Credential</div>
            <div class="subtitle">Which hosts and which connection type use which stored credential.</div>
            <br />
                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                 
