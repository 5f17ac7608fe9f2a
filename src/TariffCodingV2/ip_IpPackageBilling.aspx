<%@ Page Language="VB" AutoEventWireup="false" MasterPageFile="~/TariffCodingV2/Site.Master" Inherits="IP_IpPackageBilling" EnableEventValidation="false" %>

<asp:Content ID="CphPackage" runat="server" ContentPlaceHolderID="cph_contents" EnableViewState="true">
    <link href="../webresources/css/bootstrap.min.css" rel="stylesheet" />
    <link href="../webresources/css/font-awesome.min.css" rel="stylesheet" />
    <link href="css/ipPackageBilling.css" rel="stylesheet" />

    <!-- SurPkg Table-->
    <header id="headermain" class="contentheader">
        <h2 class="contenttitle">Billing</h2>
        <!-- end contenttitle -->
        <span class="contentdesc">Billing</span>
        <!-- end contentdesc -->
    </header>

    <div id="billstbl-billspkg-containermain" class="container-fluid">
        <table id="billstbl-billspkg-maintable" class="ctltable maintain" style="margin-top: 0px; padding: 0; height: 100%; width: 100%">
            <tr>
                <td>
                    <div id="billstbl-table-left" style="margin-right: 0; width: 100%;">
                        <div class="billstbl-billspkg-maininfo">
                            <div id="divBillPkgInfo" class="billstbl-maininfo-pkg">
                                SurPkg<br />

                            </div>
                            <!-- end id="divBillPkgInfo"-->
                            <div id="divPkgBillsData" class="billstbl-maininfo-dtl">
                            </div>
                            <!-- end  id="divPkgBillsData"-->
                            <div id="divBillPkgTotal" class="billstbl-maininfo-tot">
                                <div id="divGrs" style="float: left; text-align: right; width: 25%"></div>
                                <div id="divPkgTotal" style="text-align: right; width: 24%; float: left; clear: right; margin-right: 1%"></div>
                            </div>
                            <!-- end  id="divBillPkgTotal"-->
                            <div id="divBillMain" class="billdtl-tbl-subtbl1">
                                <!--id, class ="billdtl-maindiv"-->
                            </div>
                            <!-- end  id="divBillMain"-->
                        </div>
                        <!-- end id="billstbl-table-pkgbill-maindiv"-->
                    </div>
                    <!-- end id="billstbl-table-left"-->
                </td>
            </tr>

        </table>
        <!-- end id="billstbl-billspkg-maintable"-->
    </div>
    <!-- end id="billstbl-billspkg-containermain"-->

    <!-- Popup-->
    <div id="billpkg-sel-dialog" style="display: none">
        <header id="header1" class="contentheader">
            <h2 class="contenttitle" style="font-size: 1em; font-weight: bold">Package</h2>
            <!-- end contenttitle -->
            <!-- end contentdesc -->
        </header>
        <table id="billstbl-billspkg-Table1" class="ctltable maintain" style="margin-top: 0px; padding: 0; height: 100%; width: 100%">
            <tr>
                <td>
                    <div id="billstbl-table-bill-pkgleft" style="margin-right: 0; width: 100%;">
                        <div class="billpkgsel-table">
                            <div id="div3" class="billpkgsel-table-row head">
                                <div id="div4" class="billpkgsel-table-cell tn">
                                    <div id="Div5" class="billpkgsel-table-cell-covr w5"></div>
                                    <div id="Div6" class="billpkgsel-table-cell-covr w5">No</div>
                                    <div id="Div7" class="billpkgsel-table-cell-covr w15">BillDate</div>
                                    <div id="Div8" class="billpkgsel-table-cell-covr w75">Surgery</div>
                                </div>
                                <div id="div9" class="billpkgsel-table-cell in">

                                    <div id="Div10" class="billpkgsel-table-cell-covr w20 ">Gross</div>
                                    <div id="Div11" class="billpkgsel-table-cell-covr w20 ">Discount</div>
                                    <div id="Div12" class="billpkgsel-table-cell-covr w20 ">Net</div>
                                    <div id="Div13" class="billpkgsel-table-cell-covr w40 packhead">
                                        <label>SurPkg</label>
                                        <input type="checkbox" id="chkSelAllPkg" />
                                        <b id="btnKeep" class="fa fa-check bdr5 c-green bttn-green" style="font-size: 15px; line-height: 13px; margin-top: 0 !important; height: 12px;"></b>
                                    </div>
                                </div>
                            </div>

                        </div>
                        <!-- end class="billpkgsel-table"-->
                        <div id="divPkcPopup" class="billpkgsel-table-cont" style="height: 87%; position: relative; margin: 2% 1% 0 0; overflow-y: auto">
                        </div>
                        <!-- end id="divPkcPopup"-->


                    </div>
                    <!-- end id="billstbl-table-bill-pkgleft"-->
                </td>
            </tr>
        </table>
        <!-- end id="billstbl-billspkg-Table1"-->
    </div>
    <!-- end id="billpkg-sel-dialog"-->

    <!-- New Pkg to Add-->
    <div id="billpkg-sel-dialogx" style="display: none">
        <header id="header2" class="contentheader">
            <h2 class="contenttitle" style="font-size: 1em; font-weight: bold">Package</h2>
            <!-- end contenttitle -->
            <!-- end contentdesc -->
        </header>

        <table id="billstbl-billspkg-Table2" class="ctltable maintain" style="margin-top: 0px; padding: 0; height: 100%; width: 100%">
            <tr>
                <td>
                    <div id="billstbl-table-bill-pkgleftx" style="margin-right: 0; width: 100%;">

                        <!-- end class="billpkg-table-pkgNew"-->
                        <div id="divNewPkc" class="billpkgsel-table-cont" style="height: 87%; position: relative; margin: 2% 1% 0 0; overflow-y: auto">
                        </div>
                        <!-- end id="divNewPkc"-->
                    </div>
                    <!-- end id="billstbl-table-bill-pkgleft"-->
                </td>
            </tr>
        </table>
        <!-- end id="billstbl-billspkg-Table1"-->
    </div>
    <!-- end id="billpkg-sel-dialog"-->


    <!-- Popup-->

    <input type="hidden" id="hidDblClicked" value="1" />
    <input type="hidden" id="hidBilltypo" value="0" runat="server" />

    <script src="../webresources/js/jquery-1.11.2.js"></script>
    <script src="../webresources/js/bootstrap.min.js"></script>
    <script src="js/IpPackageBilling.js"></script>
    <script src="js/uKeyNavigation.js"></script>

    <!-- PKC Span Menu-->
    <ul id="ipPkc" class="dropdown-menu" role="menu" style="width: auto;">
        <!-- Populated inside the js function-->
    </ul>

</asp:Content>
